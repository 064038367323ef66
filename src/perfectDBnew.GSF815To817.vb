' Three shared routines fill a DataGridView with a yearly projection for one policy, with one row
' per policy year from 1 to Term and then rows after maturity. Each routine takes the start year
' from characters 7–10 of DOC and works out accrued bonus as a rate per thousand of SA. It then
' derives the premium with its loading, any tax rebate, and surrender and loan values from table
' helpers. After the yearly loop it adds rows for settlement-option instalments or a lump sum, and
' GSF_ENDOW815 carries on to age 99. Values from the last loop year carry into those later rows,
' and every row passes ten positional values to DG.Rows.Add.
Imports System.Data.SQLite

Partial Module perfectDBnew

    Partial Friend NotInheritable Class PlanDB
        ''' <summary>
        ''' Projects a regular-premium endowment. The first letter of Mode sets how many instalments
        ''' make up a year, and each row holds the year, age, cover, cover plus DAB, loaded premium,
        ''' tax rebate, net premium, guaranteed surrender value, special surrender value and a final
        ''' payout column.
        ''' </summary>
        Public Shared Sub GSF_ENDOW815(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, _
                                     ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, _
                                     ByVal TAX As Double, ByVal Mode As String, ByVal Bonus As Double, ByVal BonusChange As String, _
                                     ByRef DG As DataGridView)

            Dim Chk_Dab As Double
            Dim AGE_C As String
            Dim PP_DAB, ACV, AS2025, AAV As Double
            Dim DOC_C As Integer
            Dim Attained_Factor, FAA As Double
            Dim HY As String
            Dim A As Integer
            Dim SV_Fac, Att_FAC_Score, IAL, DB_AV_Score, Red_Factor_CS, ABA, FA, GCP_AV, GAI_INT, DB_GAI, GCA As Double
            Dim TAB As Double
            Dim SCR As String
            Dim CSV As Double
            Dim Mod_Fac, DCV, FV_AV, DB_AV_Score_Red As Double
            Dim CC_DAB As Object
            Dim IAC As Double
            Dim DOC_C_Temp As Integer
            Dim PP, GSV_Prm, GSV_Bonus, FV_IAL, DBA, Disc_Fac, NN, GCP, MAA, JJ, DI As Double
            Dim GSV_Prm_Fac, GSV_Bonus_Fac, Tax_Fac, DB_GAI_score, PPP, IIK As Double
            Dim Opt_Year As Integer
            Dim SO_Inst, SO_CV As Double
            Dim KKK() As Double

            TAB = 0
            Att_FAC_Score = 0
            Attained_Factor = 0
            A = 0
            DB_AV_Score = 0
            FA = 0
            CSV = 0
            IAL = 0
            SV_Fac = 0
            FAA = 0
            ABA = 0
            GCP_AV = 0
            A = 0
            DB_AV_Score = 0
            FA = 0
            FAA = 0

            ' A runs from 1 to Term, so each pass is one policy year.
            While A < Term
                HY = "Y"
                A += 1
                ' AGE_C is a String holding the age at the start of year A, for example Age 30 and
                ' A = 3 gives 32. Later numeric comparisons and additions on it rely on VB
                ' converting the string to a number.
                AGE_C = Val(Age) + A - 1
                ' Characters 7–10 of DOC are read as the start year, so "15/06/2020" in year 3
                ' gives 2022.
                DOC_C = (Val(Mid$(DOC, 7, 4))) + A - 1
                AAV = SA
                Mod_Fac = 1
                ' The bonus rate per thousand comes from m.Bonus2013. It is replaced by Bonus only
                ' when BonusChange is exactly "Yes".
                DB_AV_Score = m.Bonus2013(Term, Plan)

                If BonusChange = "Yes" Then
                    DB_AV_Score = Bonus
                End If

                ' Accrued bonus grows linearly with years in force. A rate of 40, SA 100000 and A
                ' = 5 give 20000.
                ACV = Math.Round(DB_AV_Score * AAV * A / 1000)
                ' FAA starts at 0 and is set only from year 15 on, so AS2025 is 0 for years 1–14.
                If A >= 15 Then
                    FAA = m.Fab2007(AAV, A)
                Else
                    FA = 0
                End If
                If HY = "N" Then
                    FAA = 0
                End If
                FA = FAA

                AS2025 = Math.Round(AAV * FAA / 1000)
                DB_GAI = 0
                GAI_INT = 0
                DB_AV_Score_Red = Att_FAC_Score
                Red_Factor_CS = Attained_Factor
                SCR = Mode

                DOC_C_Temp = 0

                ' Maps the mode letter to instalments per year: Y and S give 1, H gives 2, Q gives
                ' 4, M and E give 12. Any other letter leaves 0.
                If Mid$(SCR, 1, 1) = "Y" Or Mid$(SCR, 1, 1) = "S" Then DOC_C_Temp = 1
                If Mid$(SCR, 1, 1) = "H" Then DOC_C_Temp = 2
                If Mid$(SCR, 1, 1) = "Q" Then DOC_C_Temp = 4
                If Mid$(SCR, 1, 1) = "M" Then DOC_C_Temp = 12
                If Mid$(SCR, 1, 1) = "E" Then DOC_C_Temp = 12

                ' PP is taken before Chk_Dab is updated below, so it uses the previous year's DAB,
                ' which is 0 in year 1.
                PP = (Chk_Dab / 1000) / DOC_C_Temp
                ' DAB cover applies only up to age 70.
                If AGE_C <= 70 Then
                    Chk_Dab = DAB
                Else : Chk_Dab = 0
                End If
                TAB = Premium
                DB_GAI_score = 0
                ' Above age 75 the premium is reduced by PP before annualising. Otherwise the
                ' instalment is multiplied up to a yearly figure, and the DAB premium (DAB/1000)
                ' is rounded per instalment and multiplied back. Monthly with DAB 100000 gives
                ' 100/12 = 8.33, which rounds to 8, times 12 = 96. Math.Round uses banker's
                ' rounding.
                If AGE_C > 75 Then
                    TAB = TAB - PP
                    PP_DAB = Math.Round(TAB * DOC_C_Temp)
                Else : If Mid$(SCR, 1, 1) = "Y" Then
                        PP_DAB = TAB
                        ABA = Math.Round(Val(DAB * 0.001))
                        ABA = ABA * 1

                        ' DB_GAI_score holds the yearly premium and becomes premiums paid to date
                        ' after multiplying by A. An S mode matches none of these branches, so
                        ' PP_DAB and ABA keep their previous values and DB_GAI_score stays 0.
                        DB_GAI_score = Premium
                    Else : If Mid$(SCR, 1, 1) = "H" Then
                            PP_DAB = TAB * 2
                            ABA = Math.Round(Val(DAB * 0.001) / 2)
                            ABA = ABA * 2

                            DB_GAI_score = Premium * 2
                        Else : If Mid$(SCR, 1, 1) = "Q" Then
                                PP_DAB = TAB * 4
                                ABA = Math.Round(Val(DAB * 0.001) / 4)
                                ABA = ABA * 4

                                DB_GAI_score = Premium * 4
                            Else : If Mid$(SCR, 1, 1) = "M" Then
                                    PP_DAB = TAB * 12
                                    ABA = Math.Round(Val(DAB * 0.001) / 12)
                                    ABA = ABA * 12

                                    DB_GAI_score = Premium * 12
                                Else : If Mid$(SCR, 1, 1) = "E" Then
                                        PP_DAB = TAB * 12
                                        ABA = Math.Round(Val(DAB * 0.001) / 12)
                                        ABA = ABA * 12

                                        DB_GAI_score = Premium * 12
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                DB_GAI_score = DB_GAI_score * A
                ' The guaranteed surrender value is a table percentage of premiums paid plus a
                ' table percentage of accrued bonus.
                GSV_Prm_Fac = GSVofPrms815(A, Term)
                GSV_Prm = Math.Round(DB_GAI_score * GSV_Prm_Fac / 100)
                GSV_Bonus_Fac = GSVofBonus815(A, Term)
                GSV_Bonus = Math.Round(ACV * GSV_Bonus_Fac / 100)
                FV_AV = GSV_Prm + GSV_Bonus
                ' DI is the paid-up sum assured plus bonus. SA 100000, A = 5 and Term 20 give
                ' 25000 + ACV.
                DI = (AAV * A / Term + ACV)
                FV_IAL = FindSVFactorEND(A, Val(Term))
                ' At the maturity year the factor is forced to 100, so DBA equals DI in full.
                If A = Val(Term) Then FV_IAL = 100
                DBA = DI * FV_IAL / 100
                JJ = AAV * A / Term
                ' The discount factor is raised to the number of years left to maturity and then
                ' applied to the paid-up sum. It is weighted by the sv2atable(6, …) factor at the
                ' maturity age.
                Disc_Fac = 0.925925925925926 ^ (Term - A)
                Disc_Fac = Disc_Fac * JJ
                NN = sv2atable(6, Age + Term)
                GCP = (DBA) + (Disc_Fac * NN / 100)
                ' GCP_AV keeps the larger of the guaranteed value and the computed special value.
                If FV_AV <= GCP Then
                    GCP_AV = GCP
                Else : GCP_AV = FV_AV
                End If
                ' The special value is scaled by term: under 25 by 0.9, 25–27 by 0.8, 28–31 by
                ' 0.7, and 32 or more by 0.6. Term 30 with GCP_AV 50000 gives 35000.
                If Term < 25 Then
                    GCA = Math.Round(GCP_AV * 0.9)
                Else : If Term > 23 And Term < 28 Then
                        GCA = Math.Round(GCP_AV * 0.8)
                    Else : If Term > 27 And Term < 32 Then
                            GCA = Math.Round(GCP_AV * 0.7)
                        Else
                            GCA = Math.Round(GCP_AV * 0.6)
                        End If
                    End If
                End If

                ' No surrender values are shown for the first three years.
                If A < 4 Then
                    GCP_AV = 0
                    GCA = 0
                    FV_AV = 0
                End If

                ' The death cover column is 1.25 × SA plus bonuses, and IAL adds the DAB cover on
                ' top of it.
                CSV = AAV * 1.25 + ACV + AS2025
                IAL = Chk_Dab + CSV
                Tax_Fac = TAX

                ' The tax rebate is dropped for S mode, for a term under 10, or when SA divided by
                ' the annual premium is under 10. SA 100000 with a premium of 12000 gives 8.33, so
                ' no rebate.
                If Mid$(SCR, 1, 1) = "S" Then
                    Tax_Fac = 0
                Else : If Term < 10 Then
                        Tax_Fac = 0
                    Else : If AAV / PP_DAB < 10 Then
                            Tax_Fac = 0
                        End If
                    End If

                End If
                If DABYesNo = "No" Then
                    ABA = 0
                End If
                ' The DAB premium is added unless DABYesNo is exactly "No".
                PP_DAB = PP_DAB + ABA

                ' A positive premium gets a higher loading in year 1 and a lower one afterwards,
                ' each rounded.
                If A > 1 Then
                    If PP_DAB > 0 Then PP_DAB = Math.Round(PP_DAB * 1.018125)
                Else : If PP_DAB > 0 Then PP_DAB = Math.Round(PP_DAB * 1.03625)
                End If

                MAA = 0

                ' The rebate is worked out on the premium capped at 100000, so TAX 10 on a premium
                ' of 12000 gives 1200.
                If PP_DAB <= 100000 Then MAA = PP_DAB Else : MAA = 100000
                IAC = Math.Round(MAA * Tax_Fac / 100)
                CC_DAB = PP_DAB - IAC
                With DG.Rows
                    .Add(DOC_C, AGE_C, CSV, IAL, PP_DAB, IAC, CC_DAB, FV_AV, GCA, 0)
                End With
            End While
            ' With more than one settlement year, AAV, ACV and AS2025 from the final policy year
            ' form the maturity value DCV. SettlementOption(SO, year) returns two per-thousand
            ' rates, the instalment rate and the rate for the remaining value.
            If SO > 1 Then
                PPP = 0
                IIK = 0
                DCV = AAV + ACV + AS2025
                For Opt_Year = 1 To SO
                    Dim SV_Amt, Loan_Amt, Risk_Cover As Double
                    KKK = {0.0, 0.0}
                    KKK = SettlementOption(SO, Opt_Year)
                    PPP = KKK(0)
                    IIK = KKK(1)
                    ' AGE_C + 1 converts the string to a number and stores it back as text.
                    AGE_C = AGE_C + 1
                    DOC_C = DOC_C + 1
                    DCV = AAV + ACV + AS2025
                    SO_Inst = Math.Round(PPP * DCV / 1000)
                    SO_CV = Math.Round(DCV * IIK / 1000)
                    ' The surrender value here comes from an age-based factor on SA.
                    SV_Fac = FindSVFactor149(Val(AGE_C))
                    SV_Amt = Math.Round(SV_Fac * AAV / 100)
                    Loan_Amt = SV_Amt * 0.9
                    ' Subtracting Mod 250 rounds down to a multiple of 250, so 13480 becomes
                    ' 13250.
                    Loan_Amt = Loan_Amt - Loan_Amt Mod 250
                    ' DAB stays in the risk cover only up to age 70.
                    Risk_Cover = AAV + Chk_Dab
                    If AGE_C > 70 Then Risk_Cover = AAV
                    With DG.Rows
                        .Add(DOC_C, AGE_C, SO_CV + AAV, SO_CV + Risk_Cover, 0, 0, 0, SV_Amt, 0, SO_Inst)
                    End With
                Next
                ' Yearly rows then continue until age 99, with SA as the cover.
                While AGE_C < 99
                    Dim SV_Amt, Loan_Amt, Risk_Cover As Double
                    AGE_C = AGE_C + 1
                    DOC_C = DOC_C + 1
                    SV_Fac = FindSVFactor149(Val(AGE_C))
                    SV_Amt = Math.Round(SV_Fac * AAV / 100)
                    Loan_Amt = SV_Amt * 0.9
                    Loan_Amt = Loan_Amt - Loan_Amt Mod 250
                    Risk_Cover = AAV + Chk_Dab
                    If AGE_C > 70 Then Risk_Cover = AAV
                    With DG.Rows
                        .Add(DOC_C, AGE_C, AAV, Risk_Cover, 0, 0, 0, SV_Amt, 0, 0)
                    End With
                End While
            Else
                ' Without settlement instalments, the first year after maturity pays the whole DCV
                ' in the last column.
                Dim Tab_Fac, SV_Amt, Loan_Amt As Double
                AGE_C = AGE_C + 1
                DOC_C = DOC_C + 1
                Tab_Fac = sv2atable(6, AGE_C)
                SV_Amt = Math.Round(Tab_Fac * AAV / 100)
                Loan_Amt = SV_Amt * 0.9
                Loan_Amt = Loan_Amt - Loan_Amt Mod 250
                DCV = AAV + ACV + AS2025
                With DG.Rows
                    .Add(DOC_C, AGE_C, AAV, AAV, 0, 0, 0, SV_Amt, 0, DCV)
                End With
                ' Later years use the age factor from sv2atable(6, age) for the surrender value,
                ' and the cover carries no DAB.
                While AGE_C < 99
                    Dim Tab_Fac_Y, SV_Amt_Y, Risk_Cover As Double
                    AGE_C = AGE_C + 1
                    DOC_C = DOC_C + 1
                    Tab_Fac_Y = sv2atable(6, AGE_C)
                    SV_Amt_Y = Math.Round(Tab_Fac_Y * AAV / 100)
                    Loan_Amt = SV_Amt_Y * 0.9
                    Loan_Amt = Loan_Amt - Loan_Amt Mod 250
                    Risk_Cover = AAV + 0
                    If AGE_C > 70 Then Risk_Cover = AAV
                    With DG.Rows
                        .Add(DOC_C, AGE_C, AAV, Risk_Cover, 0, 0, 0, SV_Amt_Y, 0, 0)
                    End With
                End While
            End If
            ' Once the loop reaches 99, this closing row is age 100 and pays SA in the last
            ' column.
            AGE_C = AGE_C + 1
            DOC_C = DOC_C + 1
            With DG.Rows
                .Add(DOC_C, AGE_C, AAV, AAV, 0, 0, 0, 0, 0, AAV)
            End With
        End Sub

        ''' <summary>
        ''' Projects a single-premium plan. The premium appears only in year 1, cover rises after
        ''' year 5, and a payout of 15% of SA falls in years 4, 7, 10 and 13. A final row adds the
        ''' maturity amount.
        ''' </summary>
        Public Shared Sub GSF_SGL816(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, _
                                     ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, _
                                     ByVal TAX As Double, ByVal Mode As String, ByVal Bonus As Double, ByVal BonusChange As String, _
                                     ByRef DG As DataGridView)

            Dim Chk_Prm As Double
            Dim AGE_C As String
            Dim AAV As Double
            Dim DOC_C As Integer
            Dim Attained_Factor, FAA As Double
            Dim HY As String
            Dim A As Integer
            Dim FAA_Score, Att_FAC_Score, DBA, PP_DAB, ED, ACV, DB_AV_Score, Red_Factor_CS, ABA, AS2025, FA, GCA, GAI_INT, DB_GAI, LAC, BY As Double
            Dim CC_DAB As Double
            Dim SCR As String
            Dim DCV As Double
            Dim Mod_Fac, CSV, ZED1 As Double
            Dim GCP, DB_AV_Score_Red As Double
            Dim CC_Prm As Object
            Dim MAA, PP, IAC, FV_AV As Double

            CC_DAB = 0
            Att_FAC_Score = 0
            Attained_Factor = 0
            A = 0
            DB_AV_Score = 0
            FA = 0
            DCV = 0
            DBA = 0
            FAA_Score = 0
            FAA = 0
            GCA = 0
            ABA = 0
            ED = 0
            ' BY is a bonus rate per thousand, 130 unless BonusChange is "Yes", and it drives DCV
            ' and the maturity amount.
            BY = 130
            ' ZED1 keeps the single premium for every year.
            ZED1 = Premium

            While A < Term
                HY = "Y"
                A += 1
                AGE_C = Val(Age) + A - 1
                DOC_C = (Val(Mid$(DOC, 7, 4))) + A - 1
                AAV = SA
                Mod_Fac = 1
                DB_AV_Score = m.Bonus2013(Term, Plan)

                If BonusChange = "Yes" Then
                    BY = Bonus
                End If

                ACV = Math.Round(DB_AV_Score * AAV * A / 1000)
                If A >= 15 Then
                    FAA = m.Fab2007(AAV, A)
                Else
                    FA = 0
                End If
                If HY = "N" Then
                    FAA = 0
                End If
                FA = FAA

                AS2025 = Math.Round(AAV * FAA / 1000)

                DB_GAI = 0
                GAI_INT = 0
                DB_AV_Score_Red = Att_FAC_Score
                Red_Factor_CS = Attained_Factor
                SCR = "Single"

                PP = (Chk_Prm / 1000) / 1
                Chk_Prm = 0
                ED = ZED1

                ' Only year 1 shows a premium, loaded and rounded. Later rows show 0.
                If A > 1 Then
                    CC_DAB = 0
                    PP_DAB = 0
                Else : PP_DAB = Math.Round(ZED1 * 1.03625)
                End If

                If DABYesNo = "No" Then
                    ABA = 0
                End If
                ' The guaranteed surrender value is 70% of the single premium in year 1 and 90%
                ' afterwards.
                If A <> 1 Then
                    GCP = Math.Round(ZED1 * 90 / 100)
                Else

                    GCP = Math.Round(ZED1 * 70 / 100)
                End If

                ' SV816(A) gives a percentage of the single premium. GCA is the larger of that
                ' value and GCP.
                IAC = SV816(A)
                FV_AV = Math.Round(IAC * ED / 100)

                If FV_AV <= GCP Then
                    GCA = GCP
                Else : GCA = FV_AV
                End If

                ' Loan is 60% of GCA rounded down to a multiple of 250 and is nil in year 1. GCA
                ' 45000 gives 27000.
                LAC = Math.Round(GCA * 0.6)
                LAC = LAC - LAC Mod 250
                If A < 2 Then LAC = 0

                ' From year 6 the cover adds BY per thousand of SA, so SA 100000 and BY 130 give
                ' 113000.
                If A >= 6 Then
                    DCV = Math.Round(Val(AAV) + ((Val(AAV) / 1000) * Val(BY)))
                Else
                    DCV = AAV
                End If
                DBA = DCV
                ' Payout years are 4, 7, 10 and 13, each paying 15% of SA. SA 100000 gives 15000.
                If A = 4 Or A = 7 Or A = 10 Or A = 13 Then
                    CSV = Math.Round(AAV * 0.15)
                Else
                    CSV = 0
                End If
                MAA = 0
                ' MAA is 0, so the net premium column equals the premium.
                CC_Prm = PP_DAB - MAA
                With DG.Rows
                    .Add(DOC_C, AGE_C, DCV, DBA, PP_DAB, MAA, CC_Prm, GCA, LAC, CSV)
                End With
            End While
            ' The maturity amount is the single premium plus BY per thousand of SA. A premium of
            ' 80000 with SA 100000 and BY 130 gives 93000.
            CSV = Math.Round(Val(ED) + Val(AAV) / 1000 * Val(BY))

            AGE_C = AGE_C + 1
            DOC_C = DOC_C + 1

            With DG.Rows
                .Add(DOC_C, AGE_C, 0, 0, 0, 0, 0, 0, 0, CSV)
            End With

        End Sub


        ''' <summary>
        ''' Projects another single-premium plan. The surrender value is built from a share of the
        ''' premium plus a table share of accrued bonus, and loan comes from a term table. The
        ''' maturity value is either paid at once or spread over settlement years.
        ''' </summary>
        Public Shared Sub GSF_SGL817(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, _
                                     ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, _
                                     ByVal TAX As Double, ByVal Mode As String, ByVal Bonus As Double, ByVal BonusChange As String, _
                                     ByRef DG As DataGridView)

            Dim Chk_Prm As Double
            Dim AGE_C As String
            Dim ACV, AS2025, AAV As Double
            Dim DOC_C As Integer
            Dim Attained_Factor, FAA As Double
            Dim HY As String
            Dim A As Integer
            Dim FV_AV, Att_FAC_Score, IAL, PP_DAB, ED, DB_AV_Score, Red_Factor_CS, ABA, FA, GCA, GAI_INT, DB_GAI, LAC As Double
            Dim CC_DAB As Double
            Dim SCR As String
            Dim Chk_Dab As Double
            Dim Mod_Fac, DCV, ZED1, GSV, DB_AV_Score_Red As Double
            Dim DBA As Double
            Dim DB_Abb, PP, SAD_Score, IAC, GCP, GCP_AV, FV_IAL, MAA, Tax_Fac As Double
            Dim DOC_C_Temp As Integer
            Dim SO_Inst, CSV As Double

            CC_DAB = 0
            Att_FAC_Score = 0
            Attained_Factor = 0
            A = 0
            DB_AV_Score = 0
            FA = 0
            Chk_Dab = 0
            IAL = 0
            DBA = 0
            FV_AV = 0
            FAA = 0
            GCA = 0
            ABA = 0
            ED = 0
            ' ZED1 keeps the single premium.
            ZED1 = Premium

            While A < Term
                HY = "Y"
                A += 1
                AGE_C = Val(Age) + A - 1
                DOC_C = (Val(Mid$(DOC, 7, 4))) + A - 1
                AAV = SA
                Mod_Fac = 1
                DB_AV_Score = m.Bonus2013(Term, Plan)

                If BonusChange = "Yes" Then
                    DB_AV_Score = Bonus
                End If

                ACV = Math.Round(DB_AV_Score * AAV * A / 1000)
                If A >= 15 Then
                    FAA = m.Fab2007(AAV, A)
                Else
                    FA = 0
                End If
                If HY = "N" Then
                    FAA = 0
                End If
                FA = FAA

                AS2025 = Math.Round(AAV * FAA / 1000)
                DB_GAI = 0
                GAI_INT = 0
                DB_AV_Score_Red = Att_FAC_Score
                Red_Factor_CS = Attained_Factor
                SCR = "Single"

                PP = (Chk_Prm / 1000) / 1
                Chk_Prm = 0
                ED = ZED1
                If A > 1 Then
                    CC_DAB = 0
                    PP_DAB = 0
                Else : PP_DAB = Math.Round(ZED1 * 1.03625)
                End If

                ' The base guaranteed surrender value is 70% of the premium in year 1 and 90%
                ' later. It is then increased by the SVtable817 percentage of accrued bonus.
                If A <> 1 Then
                    GSV = Math.Round(ZED1 * 90 / 100)
                Else
                    GSV = Math.Round(ZED1 * 70 / 100)
                End If

                SAD_Score = SVtable817(A, Term)

                IAC = Math.Round(SAD_Score * ACV / 100)
                GSV = GSV + IAC

                ' The special value applies the factor for the previous completed year (A − 1) to
                ' SA plus bonus, and GCA keeps the larger value.
                GCP = AAV + ACV
                FV_AV = FindSVFactorEND(A - 1, Val(Term))
                GCP_AV = Math.Round(GCP * FV_AV / 100)
                If GCP_AV <= GSV Then
                    GCA = GSV
                Else : GCA = GCP_AV
                End If
                ' LoanTable817 gives a percentage of GCA, which is then rounded down to a multiple
                ' of 250.
                FV_IAL = LoanTable817(A, Term)
                LAC = Math.Round(GCA * FV_IAL / 100)
                LAC = LAC - LAC Mod 250

                ' Up to age 7 the cover shown is the single premium rather than SA plus bonus. AAV
                ' is reset to SA at the top of the next pass, but if the final year falls here,
                ' DCV after the loop uses the premium.
                If AGE_C <= 7 Then
                    AAV = ZED1
                    ACV = 0
                    Chk_Dab = AAV
                    IAL = Chk_Dab
                Else
                    Chk_Dab = AAV * Mod_Fac + ACV + AS2025
                    IAL = Chk_Dab
                End If
                Tax_Fac = TAX
                If DABYesNo = "No" Then
                    ABA = 0
                End If
                ' SCR is always "Single" here, so Tax_Fac is 0 in every year.
                If Mid$(SCR, 1, 1) = "S" Then
                    Tax_Fac = 0
                Else : If Term < 10 Then
                        Tax_Fac = 0
                    Else : If AAV / PP_DAB < 10 Then
                            Tax_Fac = 0
                        End If
                    End If

                End If
                MAA = 0
                If PP_DAB <= 100000 Then MAA = PP_DAB Else : MAA = 100000
                DB_Abb = 0
                ' DB_Abb is 0, so DBA, the net premium, equals PP_DAB.
                DBA = PP_DAB - DB_Abb


                With DG.Rows
                    ' The eighth column holds the guaranteed surrender value, the ninth the loan,
                    ' and the payout column is 0 during the term.
                    .Add(DOC_C, AGE_C, Chk_Dab, IAL, PP_DAB, DB_Abb, DBA, GSV, LAC, 0)
                End With

            End While

            ' SO above 1 spreads the maturity value SA + ACV + AS2025 over SO years. Each row
            ' shows the remaining value as cover and the instalment in the last column.
            If SO > 1 Then
                Dim PPP, IIK As Double
                Dim KKK() As Double
                PPP = 0
                IIK = 0
                For DOC_C_Temp = 1 To SO
                    KKK = SettlementOption(SO, DOC_C_Temp)
                    PPP = KKK(0)
                    IIK = KKK(1)
                    AGE_C = AGE_C + 1
                    DOC_C = DOC_C + 1
                    DCV = AAV + ACV + AS2025
                    SO_Inst = Math.Round(PPP * DCV / 1000)
                    CSV = Math.Round(DCV * IIK / 1000)
                    With DG.Rows
                        .Add(DOC_C, AGE_C, CSV, CSV, 0, 0, 0, 0, 0, SO_Inst)
                    End With
                Next
            Else
                ' Otherwise one row after maturity pays that whole value.
                AGE_C = AGE_C + 1
                DOC_C = DOC_C + 1
                DCV = AAV + ACV + AS2025

                With DG.Rows
                    .Add(DOC_C, AGE_C, 0, 0, 0, 0, 0, 0, 0, DCV)
                End With
            End If
        End Sub


    End Class

End Module
