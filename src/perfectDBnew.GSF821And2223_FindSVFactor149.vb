' Builds year-by-year illustration rows in a DataGridView for two plans and supplies a lookup of
' factors keyed by an integer. GSF_MB821 walks policy years 1 to Term. For each year it combines a
' per-mille bonus rate, percentage factors from GSVofPRmsPlan821, GSVofBonusesPlan821 and
' FindSVFactorEND, and a premium annualised by the first letter of Mode, then adds one row of ten
' values. After the loop it adds one more row. GSF_ENDOW2223 follows the same loop and row shape
' with a simpler benefit and tax rule. FindSVFactor149 maps 15 to 98 to listed values, anything
' below 15 to 0 and 99 upward to one fixed value.
Partial Module perfectDBnew
    Partial Friend NotInheritable Class PlanDB
        ''' <summary>
        ''' Each pass recomputes most values from scratch, but TotAB, SVFB, R_B and the current Ages
        ''' and Yr_Age are still live when the loop ends and feed the extra final row. PPT and SO
        ''' are accepted but not read here.
        ''' </summary>
        Public Shared Sub GSF_MB821(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Mode As String, ByVal Bonus As Double, ByVal BonusChange As String, ByRef DG As DataGridView)
            'ceated on 17072011
            Dim DABAmt As Double
            Dim Ages As String
            Dim RBK As Double
            Dim TotAB As Double
            Dim SVFB As Double
            Dim R_B As Double
            Dim Yr_Age As Integer
            Dim SCAB As Double = 0
            Dim SVP As Double = 0
            Dim SVG As Double = 0
            Dim DYear As Integer = 0
            Dim RB1 As Double = 0
            Dim NBonus As Double = 0
            Dim Bonusw As Double = 0
            Dim GSVPC As String
            Dim SV1 As Double
            Dim SV2 As Double
            Dim TotalRBp As Double
            Dim TotalRB As Double
            Dim Cage As String
            Dim Premium_Rate As Integer
            Dim SPDB As Double
            Dim ONP As Double
            Dim BL As Double = 0
            Dim DAB_Tax As Double = 0
            Dim ONBi As Double
            Dim OBi As Double
            Dim BIs As Double
            Dim BIn As Integer
            Dim TBV As Double
            Dim TotalRBK As Double
            Dim PB As Double
            Dim SVF As Double = 0
            Dim TotalRBGSVp As Double
            Dim ENDFB As Double = 0
            Dim BonusReduce As Double
            Dim SPD As Double
            Dim TFB As Double = 0
            Dim TotalRBGSV As Double = 0
            Dim TotSp As Double = 0
            Dim TAXPER As Double
            Dim TAXACC As Double
            Dim TaXPP As Double
            Dim netcash As Object

            ' DYear is incremented before use, so the first pass is year 1 and the last is year
            ' Term. When Term is 0 or negative no yearly rows are added.
            Do While DYear < Term
                GSVPC = "Y"
                DYear = DYear + 1
                ' Ages is a String, so the sum is stored as text. For example, Age 30 in year 3
                ' gives "32", and CDbl converts it back for the age tests below.
                Ages = Val(Age) + DYear - 1
                ' Characters 7 to 10 of DOC are read as a four-digit year, as in a dd/mm/yyyy
                ' string. Val returns 0 if they are not digits, which leaves Yr_Age as just DYear
                ' - 1.
                Yr_Age = Val(Mid(DOC, 7, 4)) + DYear - 1

                R_B = SA

                Dim FAF As Double = 1.25

                ' RB1 takes the value from m.Bonus2013 for this Term and Plan, unless the caller
                ' passes BonusChange "Yes", in which case Bonus replaces it.
                RB1 = m.Bonus2013(Term, Plan)
                If BonusChange = "Yes" Then RB1 = Bonus
                ' Bonus accrued so far is the per-thousand rate times the sum assured times the
                ' years elapsed. For example, rate 50, SA 100000 and year 3 give 50*100000*3/1000
                ' = 15000.
                TotAB = Math.Round(RB1 * R_B * DYear / 1000)


                If DYear >= 15 Then
                    ' Bonusw is assigned only here, so it stays 0 through year 14, and SVFB is 0
                    ' in those years.
                    Bonusw = m.FabMoneyBack(R_B, DYear)
                Else
                    NBonus = 0
                End If

                If GSVPC = "N" Then
                    Bonusw = 0
                End If

                NBonus = Bonusw
                SVFB = Math.Round(R_B * Bonusw / 1000)
                TotalRBp = 0
                TotalRB = 0

                SV1 = SVP
                SV2 = SVG

                Cage = Mode
                Premium_Rate = 0
                ' The first letter of Mode becomes the number of instalments per year: Y and S
                ' give 1, H gives 2, Q gives 4, and M and E give 12. Any other letter leaves 0.
                If Mid(Cage, 1, 1) = "Y" Or Mid(Cage, 1, 1) = "S" Then
                    Premium_Rate = 1
                ElseIf Mid(Cage, 1, 1) = "H" Then
                    Premium_Rate = 2
                ElseIf Mid(Cage, 1, 1) = "Q" Then
                    Premium_Rate = 4
                ElseIf Mid(Cage, 1, 1) = "M" Then
                    Premium_Rate = 12
                ElseIf Mid(Cage, 1, 1) = "E" Then
                    Premium_Rate = 12
                End If


                SPDB = DABAmt / 1000 / Premium_Rate
                ONP = 0

                ' DABAmt is included only while the age for this year is 70 or under. Later it
                ' drops to 0, which also removes it from TotSp.
                If CDbl(Ages) <= 70 Then
                    DABAmt = DAB
                Else
                    DABAmt = 0
                End If

                If DYear > Term Then
                    SCAB = 0
                    RBK = 0
                    Select Case Mid(Cage, 1, 1)
                        Case "Y" : ONP = Premium
                        Case "H" : ONP = Premium * 2
                        Case "Q" : ONP = Premium * 4
                        Case "M" : ONP = Premium * 12
                        Case "E" : ONP = Premium * 12
                    End Select
                Else
                    If CDbl(Ages) > 70 Then
                        SCAB = SCAB - SPDB
                        RBK = Math.Round(SCAB * Premium_Rate)
                    Else
                        ' Each mode sets RBK, BL and ONP to the yearly premium, which is the
                        ' instalment times the number of instalments.
                        Select Case Mid(Cage, 1, 1)
                            Case "Y"
                                SCAB = Premium
                                RBK = SCAB
                                BL = Premium
                                ONP = Premium
                                DAB_Tax = Math.Round(Val(DAB * 0.0015))
                                DAB_Tax = DAB_Tax
                            Case "H"
                                SCAB = Premium
                                RBK = SCAB * 2
                                BL = Premium * 2
                                ONP = Premium * 2
                                ' DAB_Tax is rounded per instalment and then scaled back up, so it
                                ' is always a whole multiple of the instalment count. For example,
                                ' quarterly with DAB 100000 gives 115/4 = 28.75, rounded to 29,
                                ' then times 4 = 116.
                                DAB_Tax = Math.Round(Val(DAB * 0.00115) / 2)
                                DAB_Tax = DAB_Tax * 2
                            Case "Q"
                                SCAB = Premium
                                RBK = SCAB * 4
                                BL = Premium * 4
                                ONP = Premium * 4
                                DAB_Tax = Math.Round(Val(DAB * 0.00115) / 4)
                                DAB_Tax = DAB_Tax * 4
                            Case "M"
                                SCAB = Premium
                                RBK = SCAB * 12
                                BL = Premium * 12
                                ONP = Premium * 12
                                DAB_Tax = Math.Round(Val(DAB * 0.00115) / 12)
                                DAB_Tax = DAB_Tax * 12
                            Case "E"
                                SCAB = Premium
                                RBK = SCAB * 12
                                BL = Premium * 12
                                ONP = Premium * 12
                                DAB_Tax = Math.Round(Val(DAB * 0.00115) / 12)
                                DAB_Tax = DAB_Tax * 12
                        End Select
                    End If
                End If

                ' Both lookups return percentages for this year. One applies to premiums paid and
                ' the other to accrued bonus.
                ONBi = GSVofPRmsPlan821(DYear)
                OBi = GSVofBonusesPlan821(DYear)

                ' Premiums paid count at most 20 years. Year 25 still uses ONP*20.
                If DYear > 20 Then
                    BL = ONP * 20
                Else
                    BL = ONP * DYear
                End If
                ' BIs is the percentage share of premiums paid plus the percentage share of
                ' accrued bonus, rounded to a whole amount.
                BIs = Math.Round(BL * ONBi / 100 + TotAB * OBi / 100)
                ' BIn counts completed years, so TotalRBK is the bonus accrued up to the end of
                ' the previous year.
                BIn = DYear - 1

                TBV = 0
                TotalRBK = Math.Round(RB1 * R_B * BIn / 1000)
                PB = 0

                ' The share of the sum assured kept in PB falls by band: all of it before year 6,
                ' 85% for years 6 to 9, 70% for 10 to 14, 55% for 15 to 19, and 40% from 20. BIs
                ' is reduced by the complementary share of R_B in the same band.
                If DYear < 6 Then
                    PB = R_B
                ElseIf DYear > 5 And DYear < 10 Then
                    BIs = BIs - (R_B * 0.15)
                    PB = R_B * 0.85
                ElseIf DYear >= 10 And DYear < 15 Then
                    PB = R_B * 0.7
                    BIs = BIs - (R_B * 0.3)
                ElseIf DYear >= 15 And DYear < 20 Then
                    PB = R_B * 0.55
                    BIs = BIs - (R_B * 0.45)
                Else
                    PB = R_B * 0.4
                    BIs = BIs - (R_B * 0.6)
                End If

                ' Before year 20, PB is scaled by completed years over 20. For example, year 12
                ' with SA 100000 gives PB 70000 and TBV 70000*11/20 = 38500. From year 20 the
                ' whole PB is used.
                If DYear < 20 Then
                    TBV = PB * (DYear - 1) / 20
                Else
                    TBV = PB
                End If

                TBV = TBV + TotalRBK
                ' The factor is looked up by completed years and Term and is applied as a
                ' percentage to TBV, which by now includes the accrued bonus.
                SVF = FindSVFactorEND(DYear - 1, Val(Term))
                TotalRBGSVp = Math.Round(TBV * SVF / 100)


                ENDFB = 0

                ' ENDFB is the larger of the two amounts. On a tie it takes BIs, which is the same
                ' value.
                If TotalRBGSVp <= BIs Then
                    ENDFB = BIs
                Else
                    ENDFB = TotalRBGSVp
                End If
                BonusReduce = ENDFB * 0.9
                ' Ninety percent of ENDFB is rounded down to a multiple of 250. For example, 41234
                ' gives 37110.6, and removing the remainder of 110.6 leaves 37000.
                BonusReduce = BonusReduce - (BonusReduce Mod 250)

                ' The first three years show 0 in all three columns, whatever was computed above.
                If DYear < 4 Then
                    ENDFB = 0
                    TotalRBGSVp = 0
                    BonusReduce = 0
                End If

                ' SPD is a 15% share of the sum assured only in years 6, 11, 16 and 21, and 0 in
                ' every other year.
                If DYear = 6 Or DYear = 11 Or DYear = 16 Or DYear = 21 Then
                    SPD = R_B * 0.15
                Else
                    SPD = 0
                End If

                TFB = FAF
                ' The row amount is 1.25 times the sum assured plus SV1, the accrued bonus and the
                ' SVFB amount.
                TotalRBGSV = (R_B * FAF) + SV1 + TotAB + SVFB

                TotSp = DABAmt + TotalRBGSV

                TAXPER = TAX
                TAXACC = 0
                ' Only the exact string "No" removes the DAB charge. Any other value keeps it.
                If DABYesNo = "No" Then
                    DAB_Tax = 0
                End If

                ' For mode S, the year-1 amount is grossed up by 1.03625 and later years show 0.
                ' For other modes DAB_Tax is added first, then the total is grossed up by 1.03625
                ' in year 1 and by 1.018125 after.
                If Mid(Cage, 1, 1) = "S" Then
                    If DYear > 1 Then
                        RBK = 0
                    Else
                        RBK = Math.Round(RBK * 1.03625)
                    End If
                Else
                    If DYear > 1 Then
                        RBK = Math.Round((RBK + DAB_Tax) * 1.018125)
                    Else
                        RBK = Math.Round((RBK + DAB_Tax) * 1.03625)
                    End If
                End If

                ' The amount used for tax is capped at 100000, so larger payments get the same
                ' TaXPP.
                If RBK <= 100000 Then
                    TAXACC = RBK
                Else
                    TAXACC = 100000
                End If

                ' TaXPP is TAX percent of the capped amount, and netcash is the full RBK minus
                ' that figure.
                TaXPP = Math.Round(TAXACC * TAXPER / 100)
                netcash = RBK - TaXPP
                ' Every row passes ten values in the same order. GSF_ENDOW2223 uses this same
                ' order, with its last three values set to 0.
                DG.Rows.Add(Yr_Age, Ages, TotalRBGSV, TotSp, RBK, TaXPP, netcash, ENDFB, BonusReduce, SPD)
            Loop
            Ages = Ages + 1
            Yr_Age = Yr_Age + 1
            ' The extra row sits one year past the last policy year. Only its last column is
            ' filled, with the sum assured less 60% plus the final TotAB and SVFB. For example, SA
            ' 100000, TotAB 75000 and SVFB 0 give 115000.
            SPD = R_B + TotAB + SVFB - (R_B * 0.6)
            DG.Rows.Add(Yr_Age, Ages, 0, 0, 0, 0, 0, 0, 0, SPD)

        End Sub

        ''' <summary>
        ''' Adds one row per policy year, 1 to Term, with the sum assured, a yearly amount of
        ''' premium times 1.14, the tax on it, and the net amount. PPT, SO, DAB, DABYesNo, Bonus and
        ''' BonusChange are not read here.
        ''' </summary>
        Public Shared Sub GSF_ENDOW2223(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Mode As String, ByVal Bonus As Double, ByVal BonusChange As String, ByRef DG As DataGridView)
            Dim DB As Double
            Dim I As Integer = 0
            Dim TOTM As Double = 0
            Dim Cage As String
            Dim PU As Double = 0
            Dim Age1 As String
            Dim TOTB As Double = 0
            Dim Yr_Age As Integer
            Dim SBR As Double
            Dim RB As Double
            Dim TAXPER As Double
            Dim TOTT1 As Double
            Dim TAXACC As Double
            Dim TOTT2 As Object


            Do While I < Term
                I = I + 1
                ' Despite their names, Age1 holds the mode string and Cage holds this year's age
                ' as text.
                Age1 = Mode
                Cage = Val(Age) + I - 1
                Yr_Age = Val(Mid(DOC, 7, 4)) + I - 1
                Const FAF As Double = 1.14
                SBR = SA
                RB = 1
                Dim Av As Integer = 0
                If Mid(Age1, 1, 1) = "Y" Or Mid(Age1, 1, 1) = "S" Then
                    Av = 1
                ElseIf Mid(Age1, 1, 1) = "H" Then
                    Av = 2
                End If
                ' DB is set only for modes Y and H. For any other letter it keeps its earlier
                ' value, which is 0 on the first pass.
                If Mid(Age1, 1, 1) = "Y" Then
                    PU = Premium
                    DB = Math.Round(PU * FAF)
                ElseIf Mid(Age1, 1, 1) = "H" Then
                    PU = Premium
                    ' The half-yearly instalment is doubled before applying 1.14. For example, a
                    ' premium of 5000 gives 11400.
                    DB = Math.Round(PU * 2 * FAF)
                End If
                TOTB = SBR
                TOTM = TOTB
                TAXPER = TAX
                ' The tax rate is forced to 0 for mode S, for a Term under 10, or when the sum
                ' assured is less than 10 times DB. For example, SA 100000 and DB 11400 give 8.77,
                ' so there is no tax.
                If Mid(Age1, 1, 1) = "S" Then
                    TAXPER = 0
                Else
                    If Term < 10 Then
                        TAXPER = 0
                    ElseIf (SBR / DB) < 10 Then
                        TAXPER = 0
                    End If
                End If

                TOTT1 = 0

                ' As in GSF_MB821, tax is worked out on at most 100000 of DB.
                If DB <= 100000 Then
                    TOTT1 = DB
                Else
                    TOTT1 = 100000
                End If

                TAXACC = Math.Round(TOTT1 * TAXPER / 100)
                TOTT2 = DB - TAXACC
                DG.Rows.Add(Yr_Age, Cage, TOTB, TOTM, DB, TAXACC, TOTT2, 0, 0, 0)
            Loop
        End Sub

        ''' <summary>
        ''' Checks every listed value of A one by one with separate Ifs, and at most one of them can
        ''' match. A value below 15, including a negative one, matches none and returns 0. For
        ''' example, A = 40 returns 13.45.
        ''' </summary>
        Public Shared Function FindSVFactor149(ByVal A As Integer) As Double
            Dim TGSVB As Double = 0
            ' Only values under 99 are looked up. Values from 15 to 98 each have a listed factor.
            If A < 99 Then

                If (A = 15) Then
                    TGSVB = 3.22
                End If
                If (A = 16) Then
                    TGSVB = 3.35
                End If
                If (A = 17) Then
                    TGSVB = 3.49
                End If
                If (A = 18) Then
                    TGSVB = 3.65
                End If
                If (A = 19) Then
                    TGSVB = 3.83
                End If
                If (A = 20) Then
                    TGSVB = 4.03
                End If
                If (A = 21) Then
                    TGSVB = 4.24
                End If
                If (A = 22) Then
                    TGSVB = 4.48
                End If

                If (A = 23) Then
                    TGSVB = 4.74
                End If
                If (A = 24) Then
                    TGSVB = 5.02
                End If
                If (A = 25) Then
                    TGSVB = 5.33
                End If
                If (A = 26) Then
                    TGSVB = 5.66
                End If
                If (A = 27) Then
                    TGSVB = 6.01
                End If
                If (A = 28) Then
                    TGSVB = 6.39
                End If
                If (A = 29) Then
                    TGSVB = 6.8
                End If
                If (A = 30) Then
                    TGSVB = 7.23
                End If
                If (A = 31) Then
                    TGSVB = 7.7
                End If
                If (A = 32) Then
                    TGSVB = 8.2
                End If

                If (A = 33) Then
                    TGSVB = 8.73
                End If
                If (A = 34) Then
                    TGSVB = 9.29
                End If
                If (A = 35) Then
                    TGSVB = 9.88
                End If
                If (A = 36) Then
                    TGSVB = 10.51
                End If
                If (A = 37) Then
                    TGSVB = 11.18
                End If
                If (A = 38) Then
                    TGSVB = 11.9
                End If

                If (A = 39) Then
                    TGSVB = 12.65
                End If
                If (A = 40) Then
                    TGSVB = 13.45
                End If
                If (A = 41) Then
                    TGSVB = 14.3
                End If
                If (A = 42) Then
                    TGSVB = 15.18
                End If
                If (A = 43) Then
                    TGSVB = 16.1
                End If
                If (A = 44) Then
                    TGSVB = 17.06
                End If
                If (A = 45) Then
                    TGSVB = 18.06
                End If
                If (A = 46) Then
                    TGSVB = 19.1
                End If
                If (A = 47) Then
                    TGSVB = 20.18
                End If
                If (A = 48) Then
                    TGSVB = 21.3
                End If
                If (A = 49) Then
                    TGSVB = 22.45
                End If
                If (A = 50) Then
                    TGSVB = 23.64
                End If
                If (A = 51) Then
                    TGSVB = 24.87
                End If
                If (A = 52) Then
                    TGSVB = 26.14
                End If
                If (A = 53) Then
                    TGSVB = 27.44
                End If
                If (A = 54) Then
                    TGSVB = 28.77
                End If
                If (A = 55) Then
                    TGSVB = 30.14
                End If
                If (A = 56) Then
                    TGSVB = 31.53
                End If
                If (A = 57) Then
                    TGSVB = 32.95
                End If
                If (A = 58) Then
                    TGSVB = 34.4
                End If
                If (A = 59) Then
                    TGSVB = 35.87
                End If
                If (A = 60) Then
                    TGSVB = 37.36
                End If
                If (A = 61) Then
                    TGSVB = 38.88
                End If
                If (A = 62) Then
                    TGSVB = 40.4
                End If
                If (A = 63) Then
                    TGSVB = 41.94
                End If
                If (A = 64) Then
                    TGSVB = 43.49
                End If
                If (A = 65) Then
                    TGSVB = 45.05
                End If
                If (A = 66) Then
                    TGSVB = 46.62
                End If
                If (A = 67) Then
                    TGSVB = 48.18
                End If
                If (A = 68) Then
                    TGSVB = 49.74
                End If
                If (A = 69) Then
                    TGSVB = 51.3
                End If
                If (A = 70) Then
                    TGSVB = 52.85
                End If
                If (A = 71) Then
                    TGSVB = 54.39
                End If
                If (A = 72) Then
                    TGSVB = 55.92
                End If
                If (A = 73) Then
                    TGSVB = 57.43
                End If
                If (A = 74) Then
                    TGSVB = 58.92
                End If
                If (A = 75) Then
                    TGSVB = 60.38
                End If
                If (A = 76) Then
                    TGSVB = 61.82
                End If
                If (A = 77) Then
                    TGSVB = 63.24
                End If
                If (A = 78) Then
                    TGSVB = 64.62
                End If
                If (A = 79) Then
                    TGSVB = 65.98
                End If
                If (A = 80) Then
                    TGSVB = 67.3
                End If
                If (A = 81) Then
                    TGSVB = 68.58
                End If
                If (A = 82) Then
                    TGSVB = 69.83
                End If
                If (A = 83) Then
                    TGSVB = 71.04
                End If
                If (A = 84) Then
                    TGSVB = 72.21
                End If
                If (A = 85) Then
                    TGSVB = 73.35
                End If
                If (A = 86) Then
                    TGSVB = 74.44
                End If
                If (A = 87) Then
                    TGSVB = 75.5
                End If
                If (A = 88) Then
                    TGSVB = 76.52
                End If
                If (A = 89) Then
                    TGSVB = 77.54
                End If
                If (A = 90) Then
                    TGSVB = 78.52
                End If
                If (A = 91) Then
                    TGSVB = 79.52
                End If
                If (A = 92) Then
                    TGSVB = 80.51
                End If
                If (A = 93) Then
                    TGSVB = 81.53
                End If
                If (A = 94) Then
                    TGSVB = 82.83
                End If
                If (A = 95) Then
                    TGSVB = 83.97
                End If
                If (A = 96) Then
                    TGSVB = 86.13
                End If
                If (A = 97) Then
                    TGSVB = 88.24
                End If
                If (A = 98) Then
                    TGSVB = 93.1
                End If
            Else
                ' Any A of 99 or more gets this single value rather than a table entry.
                TGSVB = 98.26
            End If
            ' The result is set through the function name, so the factor becomes the return value.
            FindSVFactor149 = TGSVB
        End Function


    End Class
End Module
