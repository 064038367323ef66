' Builds a year-by-year illustration for an endowment plan and appends it to a DataGridView. It
' first gets the loan and bonus rates, folds the entry age into a coverage band (Cov_To) and a
' reduced age, and gets the DAB rate array and any rider premiums. A loop over each policy year
' then works out cover, the premium for the chosen mode, tax, net premium and surrender values,
' and adds one grid row per year. After the loop it adds either one row per settlement-option
' instalment or a single maturity row. Mode is rewritten inside the loop, so later years read the
' shortened value.
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Management
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Partial Public Class AllCal

    ''' <summary>
    ''' Rows are only added to DGV, never cleared, so the caller must empty it first. Each year's
    ''' row has ten cells: year, age, guaranteed cover, cover with DAB, premium, tax, net, then two
    ''' surrender values and DD10.
    ''' </summary>
    Shared Sub GSF_ENDOW834(ByVal Plan As Integer, ByVal PAge As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByVal PWBYes As String, ByRef DGV As DataGridView)

        ' Runs before the rate lookups, and nothing is kept from its result here.
        Call GetGSVF(Plan, Term)
        '/ Part -I : (Common Calculation)
        Dim LaonRate As String = GetLaonRate(Plan, Term)
        Dim BonusRate As String = GetBonusRate(Plan, Term, PPT)

        Dim TotalSurrenderValueonMaturity As Double, NetSurrenderValue As Double
        Dim Q12 As Double, H6 As Double, Q6 As Double, M1 As Double, E1 As Double
        Dim DABR() As Double, CIRP() As Double, TRP() As Double
        Dim BasicPrem As Double
        Dim BasicDABPrem As Double, TRPrem As Double, TRDABPrem As Double, BasicCIRPrem As Double, TotalBasicPrem As Double, TotalDABPrem As Double, TotalTRPrem As Double, TotalCIRPrem As Double
        Dim TRPBase As Double, CIRQtrPrem As Double, CIRMonPrem As Double, TRQtrPrem As Double, TRMonPrem As Double
        Dim BasicPWBPrem As Double, TRPWBPrem As Double, CIRPWBPrem As Double, MonPWBPrem As Double
        Dim Cov_To As String, Cov_Re As Double, Var_SA As Double, TaxPer As Double
        Dim RowCal As Integer, TPrem As Double, QualAge As String, GQualAge As String
        Dim TotalPremium As Double, PAmount As Double
        Dim Net As Double
        Dim DabA2 As Double
        Dim lifeassured As Integer, CS8 As Double
        Dim ModeCode As Integer, ModeCodeDiv As Double, Adabprem As Double
        Dim AN8 As Double, AO8 As Double, AP8 As Double, AQ8 As Double, AR8 As Double, AV8 As Double
        Dim BB8 As Double, BC8 As Double, BD8 As Double, CollectModefromModule As String
        Dim SVF() As Double, FB9 As Double, Ad8 As Double, AU8 As Double, AJ8 As Double, AK8 As Double
        Dim AW8 As Integer, AX8 As Integer, AbA8 As Double
        Dim D8 As Double, D9 As Double, BA10 As Double, TaxonPremium As Double
        Dim DD10 As Double

        ' The check is case-sensitive and needs exactly "Yes". The rider flags below need "YES"
        ' instead.
        If BonusChange.Equals("Yes") Then
            BonusRate = Bonus
        End If

        DabA2 = 0.00
        TRPBase = 0.00
        CS8 = 0
        RowCal = 0
        QualAge = Nothing
        lifeassured = 0
        D9 = 0.00
        AN8 = 0.00
        AO8 = 0.00
        AR8 = 0.00
        AQ8 = 0.00
        BD8 = 0.00
        BC8 = 0.00
        Var_SA = 0.00
        TotalPremium = 0.00
        AU8 = 0.00
        BB8 = 0.00
        AV8 = 0.00
        AJ8 = 0.00
        AK8 = 0.00
        TaxonPremium = 0.00
        Net = 0.00
        GQualAge = Nothing
        D8 = 0
        CollectModefromModule = Nothing
        TotalSurrenderValueonMaturity = 0.00
        NetSurrenderValue = 0.00
        FB9 = 0.00
        AP8 = 0.00
        Ad8 = 0.00
        BA10 = 0.00

        Cov_To = "0"
        ' Each band subtracts its lower bound, so 45 becomes Cov_To "2" with Age 5, and every
        ' later use of Age sees the reduced value. An age outside all four bands, such as 35,
        ' keeps Cov_To "0" and its original value.
        If Age >= 20 And Age <= 32 Then
            Cov_To = "1"
            Age = Age - 20
        End If
        If Age >= 40 And Age <= 52 Then
            Cov_To = "2"
            Age = Age - 40
        End If
        If Age >= 60 And Age <= 72 Then
            Cov_To = "3"
            Age = Age - 60
        End If
        If Age >= 80 And Age <= 92 Then
            Cov_To = "4"
            Age = Age - 80
        End If

        '/ Finding DAB and ADB Premium 
        DABR = calDAB(Plan, Age, Term, PPT, SA)

        ' The index-0, 1, 2 and 4 entries are the DAB rates for yearly, half-yearly, quarterly and
        ' monthly modes. They are picked by mode at BA10 below.
        H6 = DABR(0)
        Q6 = DABR(1)
        M1 = DABR(2)
        E1 = DABR(4)

        ' Zero arrays stand in when a rider is not taken, so the sums at 144 to 147 still work.
        CIRP = New Double() {0.00, 0.00, 0.00, 0.00, 0.00}
        BasicCIRPrem = 0.00
        BasicDABPrem = 0.00
        CIRQtrPrem = 0.00
        CIRMonPrem = 0.00
        TRP = New Double() {0.00, 0.00, 0.00, 0.00, 0.00}
        TRPrem = 0.00
        TRDABPrem = 0.00
        TRQtrPrem = 0.00
        TRMonPrem = 0.00
        BasicPWBPrem = 0.00
        TRPWBPrem = 0.00
        CIRPWBPrem = 0.00
        MonPWBPrem = 0.00

        '/ If Coverage Taken Then Premium Calculate
        If CIRYes = "YES" Then
            CIRP = Common.CIRPremium(Plan, Term, PPT, Age, SA)
            BasicCIRPrem = CIRP(1)
            BasicDABPrem = CIRP(2)
            CIRQtrPrem = CIRP(3)
            CIRMonPrem = CIRP(4)
        End If
        If TRYes = "YES" Then
            TRP = Common.TermRiderPremium(Plan, Term, PPT, Age, SA)
            TRPBase = TRP(0)
            TRPrem = TRP(1)
            TRDABPrem = TRP(2)
            TRQtrPrem = TRP(3)
            TRMonPrem = TRP(4)
        End If
        If PWBYes = "YES" Then
            PAmount = m.PWB834(PAge, Term)
            ' The amount is Premium × PAmount% less a small share. With Premium 10000 and PAmount
            ' 5, this gives 10000 × (5 − 0.1) / 100 = 490, then 495 on the next line, and 500 on
            ' the last two.
            BasicPWBPrem = Math.Round(Premium * (PAmount - (PAmount * 2) / 100) / 100)
            TRPWBPrem = Math.Round(Premium * (PAmount - (PAmount * 1) / 100) / 100)
            CIRPWBPrem = Math.Round(Premium * (PAmount - (PAmount * 0) / 100) / 100)
            MonPWBPrem = Math.Round(Premium * (PAmount - (PAmount * 0) / 100) / 100)
        End If


        ' Each total collects the rider amounts for one mode. The yearly total serves Y or S, the
        ' second is doubled for H, the third is ×4 for Q, and the fourth is ×12 for M or E.
        TotalBasicPrem = TRPrem + BasicCIRPrem + BasicPWBPrem
        TotalDABPrem = TRDABPrem + BasicDABPrem + TRPWBPrem
        TotalTRPrem = TRQtrPrem + CIRQtrPrem + CIRPWBPrem
        TotalCIRPrem = TRMonPrem + CIRMonPrem + MonPWBPrem

        TPrem = 0.00
        '/ Getting DOC And Age On DOC 
        Do While RowCal < Term

            QualAge = "Y"
            RowCal = RowCal + 1
            GQualAge = Age + RowCal - 1
            ' The four characters at offset 6 of DOC are read as a year. DOC must therefore have
            ' at least ten characters with digits there, or CInt throws.
            lifeassured = CInt(DOC.Substring(6, 4)) + RowCal - 1
            D8 = SA
            D9 = 1
            AN8 = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then
                AN8 = Bonus
            End If
            ' This is the simple bonus accrued to this year. With rate 40, SA 100000 and year 3:
            ' 40 × 100000 × 3 / 1000 = 12000.
            AO8 = Math.Round(AN8 * D8 * RowCal / 1000)
            ' Before year 15, AP8 keeps its previous value, which is zero from initialisation, so
            ' AQ8 stays 0 until then.
            If RowCal >= 15 Then
                AP8 = m.Fab2007(CInt(Fix(D8)), RowCal)
            Else
                AR8 = 0.00
            End If
            If QualAge.Equals("N") Then
                AP8 = 0.00
            End If
            AR8 = AP8
            AQ8 = Math.Round((D8 * AP8) / 1000)
            BD8 = 0.00
            BC8 = 0.00
            TotalSurrenderValueonMaturity = TRPBase
            NetSurrenderValue = CS8
            CollectModefromModule = Mode
            ModeCode = 0
            '/ Calculating ModeCode
            If CollectModefromModule.Substring(0, 1).Equals("Y") Or CollectModefromModule.Substring(0, 1).Equals("S") Then
                ModeCode = 1
                TPrem = TotalBasicPrem
            ElseIf CollectModefromModule.Substring(0, 1).Equals("H") Then
                ModeCode = 2
                TPrem = TotalDABPrem * 2
            ElseIf CollectModefromModule.Substring(0, 1).Equals("Q") Then
                ModeCode = 4
                TPrem = TotalTRPrem * 4
            ElseIf CollectModefromModule.Substring(0, 1).Equals("M") Then
                ModeCode = 12
                TPrem = TotalCIRPrem * 12
            ElseIf CollectModefromModule.Substring(0, 1).Equals("E") Then
                ModeCode = 12
                TPrem = TotalCIRPrem * 12
            End If

            '/ Calculating Cov Res And Net Basic Premium , DAB, ADB Prem etc
            Cov_Re = Var_SA / 1000 / ModeCode
            If CInt(GQualAge) <= 70 Then
                Var_SA = DAB
            Else
                Var_SA = 0.00
            End If
            '/ Finding Net TotalPremium And Tax Code

            Dim tempOrgP As Double = Premium
            ModeCodeDiv = 0.00

            DabA2 = Premium
            Adabprem = 0.00
            If CInt(GQualAge) > 75 Then
                DabA2 = DabA2 - Cov_Re
                TotalPremium = Math.Round(DabA2 * ModeCode)
            ElseIf CollectModefromModule.Substring(0, 1).Equals("Y") Then
                TotalPremium = DabA2
                BA10 = Math.Round(H6)
                BA10 = BA10 * 1
                Adabprem = Premium
                ModeCodeDiv = 1

            ElseIf CollectModefromModule.Substring(0, 1).Equals("H") Then
                TotalPremium = DabA2 * 2
                BA10 = Math.Round(Q6)
                BA10 = BA10 * 2
                Adabprem = Premium * 2
                ModeCodeDiv = 2

            ElseIf CollectModefromModule.Substring(0, 1).Equals("Q") Then
                TotalPremium = DabA2 * 4
                BA10 = Math.Round(M1)
                BA10 = BA10 * 4
                Adabprem = Premium * 4
                ModeCodeDiv = 4
            ElseIf CollectModefromModule.Substring(0, 1).Equals("M") Then
                TotalPremium = DabA2 * 12
                BA10 = Math.Round(E1)
                BA10 = BA10 * 12
                Adabprem = Premium * 12
                ModeCodeDiv = 12
            ElseIf CollectModefromModule.Substring(0, 1).Equals("E") Then
                TotalPremium = DabA2 * 12
                BA10 = Math.Round(E1)
                BA10 = BA10 * 12
                Adabprem = Premium * 12
                ModeCodeDiv = 12
            End If
            Q12 = 0.00
            ' From year 3 on, the paid-up base is the share of terms elapsed × SA plus bonus to
            ' last year. With Term 20, year 5, SA 100000 and rate 40: 20000 + 16000 = 36000. It is
            ' then scaled by the surrender factor percent.
            If Term > 3 Then '
                If RowCal <> 1 And RowCal <> 2 Then
                    Q12 = ((RowCal - 1) / Term) * D8
                    Q12 = Q12 + (AN8 * D8 * (RowCal - 1)) / 1000
                    AV8 = Q12
                    FB9 = FindSVFactorEND(RowCal - 1, Term)
                    AU8 = Math.Round((Q12 * FB9) / 100)
                Else
                    AU8 = 0.00
                End If
            End If
            Ad8 = AU8
            If RowCal < 4 Then
                Ad8 = 0.00
            End If
            'Formula Changed On 29-04-2019
            '3rd Year Null
            If RowCal <= 3 Then
                AU8 = 0.00
                BB8 = 0.00
            ElseIf Term < 24 Then
                BB8 = Ad8 * 0.9
            ElseIf Term > 23 And Term < 28 Then
                BB8 = Ad8 * 0.9
            ElseIf Term > 27 And Term < 32 Then
                BB8 = Ad8 * 0.9
            ElseIf Term > 31 Then
                BB8 = Ad8 * 0.9
            End If
            'End of Formula Changed On 29-04-2019
            BB8 = BB8 - BB8 Mod 250
            ' Guaranteed cover is 105% of SA plus accrued bonus plus FAB. The DAB amount is added
            ' only while Var_SA is set, which is age 70 or under, and never for age 18 or under.
            AJ8 = (D8 * 1.05) + AO8 + AQ8 '
            AK8 = Var_SA + AJ8
            AK8 = Var_SA + AJ8
            If CInt(GQualAge) <= 18 Then
                AK8 = AJ8
            End If
            ' A "No" here removes the DAB loading from the premium only. The cover column still
            ' includes DAB through Var_SA.
            If DABYesNo.Equals("No") Then
                BA10 = 0.00
            End If

            tempOrgP = tempOrgP + BA10 + TPrem
            TotalPremium = tempOrgP + BA10 + TPrem
            ' The year-1 and later-year factors are applied to the per-instalment premium, then
            ' multiplied by instalments a year. When ModeCodeDiv is 0 (over 75, or an unknown
            ' mode), the premium becomes 0.
            If RowCal > 1 Then
                If TotalPremium > 0 Then
                    TotalPremium = Math.Round(tempOrgP * Common.RestYear_Tax) * ModeCodeDiv
                End If
            Else
                If TotalPremium > 0 Then
                    TotalPremium = Math.Round(tempOrgP * Common.FirstYear_Tax) * ModeCodeDiv
                End If
            End If

            ' No premium is due after the paying term.
            If RowCal > PPT Then
                TotalPremium = 0
            End If

            TaxPer = TAX
            Dim TempTax As Double = 0

            ' Tax is charged on at most 100000. A premium of 150000 at 30% gives 30000 tax and
            ' 120000 net.
            If TotalPremium <= 100000 Then
                TempTax = TotalPremium
            Else
                TempTax = 100000
            End If
            TaxonPremium = Math.Round(TempTax * TaxPer / 100)
            Net = TotalPremium - TaxonPremium


            DD10 = 0.00

            '--Only for life Assured 20 TO 24 Years of age
            AbA8 = 0.00
            ' DD10 is paid only in the years when the reduced age is 20 to 24. In band 3 with SA
            ' 100000, it is 10000 each of those years.
            If Cov_To = "1" Then
                AbA8 = 0% ' 0 %
            End If
            If Cov_To = "2" Then
                AbA8 = 0.05 '5 %
            End If
            If Cov_To = "3" Then
                AbA8 = 0.1 '10 %
            End If
            If Cov_To = "4" Then
                AbA8 = 0.15 '15 %
            End If
            If CDbl(GQualAge) = 20 Or CDbl(GQualAge) = 21 Or CDbl(GQualAge) = 22 Or CDbl(GQualAge) = 23 Or CDbl(GQualAge) = 24 Then
                DD10 = (D8 * AbA8)
            End If
            If CDbl(GQualAge) = 18 Then
                AU8 = AU8 * 0.85
                BB8 = BB8 * 0.85
            End If
            If CDbl(GQualAge) = 19 Then
                AU8 = AU8 * 0.82
                BB8 = BB8 * 0.82
            End If
            If CDbl(GQualAge) = 20 Then
                AU8 = AU8 * 0.8
                BB8 = BB8 * 0.8
            End If

            If CDbl(GQualAge) = 21 Then
                AU8 = AU8 * 0.78
                BB8 = BB8 * 0.78
            End If
            If CDbl(GQualAge) = 22 Then
                AU8 = AU8 * 0.76
                BB8 = BB8 * 0.76
            End If
            If CDbl(GQualAge) = 23 Then
                AU8 = AU8 * 0.74
                BB8 = BB8 * 0.74
            End If
            If CDbl(GQualAge) = 24 Then
                AU8 = AU8 * 0.72
                BB8 = BB8 * 0.72
            End If
            ' This rewrites Mode itself. From year 2 on, CollectModefromModule sees "M" for
            ' SS/NACH and "O" for S, and "O" matches no mode branch above.
            If Mode.Contains("SS") Or Mode.Contains("NACH") Then
                Mode = "M"
            End If
            Mode = Mode.Substring(0, 1)
            If Mode.Equals("S") Then
                Mode = "O"
            End If

            Dim Arr() As Integer
            ' The first returned value becomes AU8 and the second becomes BB8. These are the
            ' surrender columns shown in the grid.
            Arr = GetRate(BonusRate, LaonRate, RowCal, Mode, Premium, D8, Term, PPT)
            AX8 = Arr(0)
            AW8 = Arr(1)
            BB8 = AW8
            AU8 = AX8

            ''----For Data GridView

            DGV.Rows.Add(lifeassured, CInt(GQualAge), Math.Round(CInt(Fix(AJ8))), Math.Round(CInt(Fix(AK8))), Math.Round(CInt(Fix(TotalPremium))), Math.Round(CInt(Fix(TaxonPremium))), Math.Round(CInt(Fix(Net))), Math.Round(CInt(Fix(AU8))), Math.Round(CInt(Fix(BB8))), Math.Round(DD10))

        Loop

        ' With more than one settlement option, each instalment gets a row that continues the year
        ' and age sequence. It uses factors per 1000 of SA plus the last year's bonus and FAB.
        If SO > 1 Then
            Dim SAPUP, SVinDeath As Double

            SAPUP = 0.00
            SVinDeath = 0.00
            For i As Integer = 1 To SO
                SVF = SettlementOption(SO, i)
                SAPUP = SVF(0)
                SVinDeath = SVF(1)
                Dim CJ10 As Double, CK10 As Double
                GQualAge = CInt(GQualAge) + 1
                lifeassured = lifeassured + 1
                AV8 = D8 + AO8 + AQ8

                ''----For Data GridView
                CJ10 = Math.Round(SAPUP * AV8 / 1000)
                CK10 = Math.Round(AV8 * SVinDeath / 1000)
                ' CK10 fills both cover columns and CJ10 fills the last column. The premium, tax
                ' and surrender cells are zero.
                DGV.Rows.Add(lifeassured, CInt(GQualAge), Math.Round(CInt(Fix(CK10))), Math.Round(CInt(Fix(CK10))), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(CJ10))))


            Next 'SO

        Else

            GQualAge = CInt(GQualAge) + 1
            lifeassured = lifeassured + 1

            Dim liveRate As Double = 0.00

            ' The maturity share of SA falls by band. In band 2 with SA 100000, the maturity value
            ' is 75000 plus bonus plus FAB. Cov_To "0" leaves only the bonus and FAB.
            If Cov_To = "1" Then
                liveRate = 1
            End If
            If Cov_To = "2" Then
                liveRate = 0.75
            End If
            If Cov_To = "3" Then
                liveRate = 0.5
            End If
            If Cov_To = "4" Then
                liveRate = 0.25
            End If

            AV8 = D8 * liveRate + AO8 + AQ8

            ''----For Data GridView
            DGV.Rows.Add(lifeassured, CInt(GQualAge), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(AV8))))


        End If
    End Sub

End Class
