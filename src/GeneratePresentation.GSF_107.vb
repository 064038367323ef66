' Builds a year-by-year cash-flow projection for one proposal row of the inputtoPresentation
' table, selected by the psrno1, psrno2 and csrno keys. GSF_107 reads that single row and makes
' one pass per policy year. Each pass fills class-level fields for that year: age, year, premiums,
' bonus, FAB, surrender value, loan, survival benefit, risk covers and tax saved. It then calls
' WriteLineInCashFlowMB to emit the year. Helper calls (FindFABrateSurabhi, FindPaidUpFactor,
' FindSVFactorEND) run inside each pass before the fields they feed are read. After the loop and
' cleanup, the maturity fields are adjusted and CommonMatRoutineMB is called.
Partial Public Class GeneratePresentation
    Inherits Form


    Private Sub GSF_107(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        '' Purpose : Generates lines for one policy term viz., 5 years, 10 years, 15 years, 20 years, or whatever is term generated
        '' Purpose : Code thrust on maturity year of each policy term.

        Dim sqlString As String = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        ' A dedicated connection is opened here, and the Finally block closes the reader before
        ' closing and disposing this connection.
        Dim cnxlclone As New OleDb.OleDbConnection(m.strConnXLDB)
        If cnxlclone.State = ConnectionState.Closed Then
            cnxlclone.Open()
        End If
        Dim cmdxlinput As New OleDb.OleDbCommand(sqlString, cnxlclone)
        ' OleDb binds ? placeholders by position, so these parameters must stay in the same order
        ' as PSRNO1, psrno2 and csrno in the query.
        cmdxlinput.Parameters.AddWithValue("@psrno1", psrno1)
        cmdxlinput.Parameters.AddWithValue("@psrno2", psrno2)
        cmdxlinput.Parameters.AddWithValue("@csrno", csrno)
        Dim drxlInput As OleDb.OleDbDataReader
        drxlInput = cmdxlinput.ExecuteReader()
        Try
        ' Only the first matching row is read, and every value used in the loop comes from that
        ' one row.
        drxlInput.Read()


        ' PoltermCtr is the 1-based policy year, running from 1 up to Policyterm inclusive.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        While PoltermCtr < drxlInput("Policyterm") 'drxlInput("Policyterm") would be 5 or 10 or 15 or 20
            PoltermCtr = PoltermCtr + 1
            xPolterm = drxlInput("PolicyTerm")
            xPrmTerm = drxlInput("PremiumTerm")
            xPlanCode = drxlInput("PlanCode")
            xcsrno = drxlInput("CSRNo")
            xpsrno1 = drxlInput("psrno1")
            xpsrno2 = drxlInput("psrno2")
            xSOcount = drxlInput("SettlementOptionNumber")
            xAge = drxlInput("EntryAge") + (PoltermCtr - 1)
            ' Characters 7 to 10 of DOC are taken as the start year, so "15/06/2010" in year 3
            ' gives 2012.
            xYear = Val(Mid(drxlInput("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = drxlInput("BaseSumAssured")

            If drxlInput("Plancode") = "88" Then
                xsaMultiplier = 2
            ElseIf drxlInput("Plancode") <> "133" Then
                xsaMultiplier = 1

            Else : xsaMultiplier = 3

            End If

            xbonusRate = drxlInput("ProjectedBonusRate")

            ' Bonus accrues linearly. For example, a rate of 40 with SA 100000 in year 3 gives
            ' 40*100000*3/1000 = 12000.
            xBonusAmount = Math.Round(xbonusRate * xSA * (PoltermCtr) / 1000, 0)

            ' CODE FOR FAB BEGINS
            If PoltermCtr >= 15 Then
                FindFABrateSurabhi(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If

            ' FABrate is zero from the reset before the loop, so xFABamount stays 0 until a
            ' FindFABrateSurabhi call changes it from year 15 on.
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000, 0)
            ' CODE FOR FAB ENDS

            xlaRate = 0
            xlaAmount = 0

            xTRSA = drxlInput("TermSumAssured")
            xCIRsa = drxlInput("CIRSumAssured")

            XMode = drxlInput("PremiumMode")

            ' modeMult is the number of instalments per year; a mode starting with any other
            ' letter leaves it 0.
            Dim modeMult As Integer = 0
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                modeMult = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                modeMult = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                modeMult = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                modeMult = 12
            End If

            Dim extraPM As Double
            ' extraPM is computed before xaccsa is refreshed below, so it uses the value left by
            ' the previous pass, or by earlier code in year 1.
            extraPM = xaccsa / 1000 / modeMult


            If xAge <= 70 Then
                xaccsa = drxlInput("AccSumAssured")
            Else
                xaccsa = 0
            End If


            ' Years beyond the premium term carry no premium.
            If PoltermCtr > drxlInput("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else

                ' Past age 70 the previous pass's modal premium is reduced by extraPM and
                ' re-annualised.
                If xAge > 70 Then
                    xModalPremium = xModalPremium - extraPM

                    xAnnualisedPremium = Math.Round(xModalPremium * modeMult)
                Else


                    ' Mode "S" sets modeMult but has no branch here, so xModalPremium keeps its
                    ' earlier value.
                    If Mid(XMode, 1, 1) = "Y" Then
                        xModalPremium = drxlInput("BaseYlyPremium") + drxlInput("AccYlyPremium") + drxlInput("TRYlyPremium") + drxlInput("CIRYlyPremium") + drxlInput("CHLDPWBYlyPremium")
                        xAnnualisedPremium = xModalPremium


                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xModalPremium = drxlInput("BaseHlyPremium") + drxlInput("AccHlyPremium") + drxlInput("TRHlyPremium") + drxlInput("CIRHlyPremium") + drxlInput("CHLDPWBHlyPremium")
                        xAnnualisedPremium = xModalPremium * 2


                    ElseIf Mid(XMode, 1, 1) = "Q" Then
                        xModalPremium = drxlInput("BaseQlyPremium") + drxlInput("AccQlyPremium") + drxlInput("TRQlyPremium") + drxlInput("CIRQlyPremium") + drxlInput("CHLDPWBQlyPremium")
                        xAnnualisedPremium = xModalPremium * 4

                    ElseIf Mid(XMode, 1, 3) = "Mon" Then
                        xModalPremium = drxlInput("BaseMlyORDPremium") + drxlInput("AccMlyORDPremium") + drxlInput("TRMlyORDPremium") + drxlInput("CIRMlyORDPremium") + drxlInput("CHLDPWBMlyORDPremium")
                        xAnnualisedPremium = xModalPremium * 12

                    ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                        xModalPremium = drxlInput("BaseMlyECSPremium") + drxlInput("AccMlyECSPremium") + drxlInput("TRMlyECSPremium") + drxlInput("CIRMlyECSPremium") + drxlInput("CHLDPWBMlyECSPremium")
                        xAnnualisedPremium = xModalPremium * 12

                    End If

                End If ''End of If xAge > 70

            End If 'If PoltermCtr > drxlInput("PremiumTerm")

            Dim x As Integer = PoltermCtr - 1
            Dim xBsv As Double ' 1067 - Surabhi
            xBsv = 0
            ' xTemp is the bonus accrued to the end of the previous year. It is added to the
            ' paid-up value taken from PaidUpFactorMB, which is read right after FindPaidUpFactor.
            Dim xTemp As Double = Math.Round(xbonusRate * xSA * (PoltermCtr - 1) / 1000, 0)
            FindPaidUpFactor(Val(drxlInput("Plancode")), drxlInput("Policyterm"), x)
            xBsv = Math.Round((xSA * PaidUpFactorMB) / 1000, 0)
            xBsv = xBsv + xTemp

            FindSVFactorEND(PoltermCtr - 1, drxlInput("Policyterm"))

            ' svfactor is a percentage, read right after FindSVFactorEND for the elapsed years.
            xSV = Math.Round((xBsv * svfactor) / 100, 0)

            ' The loan is 90% of SV rounded down to a multiple of 250; SV 10300 gives 9270, which
            ' becomes 9250.
            xLoan = (xSV * 0.9)
            xLoan = xLoan - (xLoan Mod 250)

            ' No surrender value or loan is shown in the first three years.
            If PoltermCtr < 4 Then
                xSV = 0
                xLoan = 0
            End If
            ' Survival benefits of 25% of SA fall in years 5, 9, 13 and 16.
            If PoltermCtr = 5 Or PoltermCtr = 9 Or PoltermCtr = 13 Or PoltermCtr = 16 Then
                xSBMat = xSA * 0.25
            Else
                xSBMat = 0

            End If

            ' Extra cover grows by band: none in years 1 to 5, SA/2 in 6 to 10, SA in 11 to 15,
            ' and 1.5 SA from 16. With plan 88, SA 100000 and year 7, this gives 200000 + 50000
            ' plus TRSA, bonus and FAB.
            If PoltermCtr < 6 Then
                xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount

                xmult = 1
            ElseIf PoltermCtr > 5 And PoltermCtr < 11 Then
                xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount + xSA / 2
                xmult = 1.5

            ElseIf PoltermCtr > 10 And PoltermCtr < 16 Then

                xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount + xSA
                xmult = 2
            Else

                xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount + xSA + xSA * 0.5
                xmult = 2.5
            End If



            ' From year 16 the accident sum is zeroed, so accident cover equals natural cover.
            If PoltermCtr <= 15 Then
                xAccidentRiskCover = xaccsa + xNaturalRiskCover
            Else
                xaccsa = 0
                xAccidentRiskCover = xNaturalRiskCover
            End If
            ''' 1013 Changes




            Dim xtaxSavedper As Double
            xtaxSavedper = m.TaxSlabSaved


            ' No tax saving applies for mode S, terms under 10, or SA under ten times the annual
            ' premium. For example, SA 100000 against a premium of 12000 gives a ratio of 8.3, so
            ' the saving is 0.
            If Mid(XMode, 1, 1) = "S" Then
                xtaxSavedper = 0

            ElseIf drxlInput("PolicyTerm") < 10 Then
                xtaxSavedper = 0


            ElseIf xSA / xAnnualisedPremium < 10 Then
                xtaxSavedper = 0

            End If


            ''1013 Changes End

            Dim xActualTaxEligiblePrem As Double = 0

            ' The premium eligible for tax is capped at 100000, so 120000 at a 30% slab saves
            ' 30000.
            If xAnnualisedPremium <= 100000 Then
                xActualTaxEligiblePrem = xAnnualisedPremium

            Else
                xActualTaxEligiblePrem = 100000
            End If

            ZZtaxSaved = Math.Round(xActualTaxEligiblePrem * xtaxSavedper / 100, 0)


            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved
            WriteLineInCashFlowMB()



        End While

        Finally
        drxlInput.Close()
        cnxlclone.Close()
        cnxlclone.Dispose()
        cnxlclone = Nothing
        cmdxlinput.Dispose()
        cmdxlinput = Nothing
        End Try

        ' After the loop, age and year move one past the final policy year and xSBMat becomes the
        ' final bonus plus FAB. These values are set before CommonMatRoutineMB so that it sees
        ' them.
        xAge = xAge + 1
        xYear = xYear + 1
        xSBMat = xBonusAmount + xFABamount
        CommonMatRoutineMB()

    End Sub

End Class
