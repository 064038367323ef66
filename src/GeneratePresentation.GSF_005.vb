' Builds a year-by-year cash-flow projection for one policy, then a maturity figure. GSF_005 reads
' the matching row from inputtoPresentation and loops once per policy year up to Policyterm. Each
' year it fills shared form-level fields (age, year, premiums, bonus, surrender value, loan, risk
' cover, tax saving) and calls WriteLineInCashFlowEND to emit that year. FindFABrate and
' FindSVFactorWL must set FABrate and svfactor before those values are read. Some fields, such as
' xModalPremium, carry over from one year to the next; after the loop the last year's figures feed
' CommonMatRoutine.
Partial Public Class GeneratePresentation
    Inherits Form


    ''' <summary>
    ''' Only the first matching row is read, and every year of the loop reuses it.
    ''' </summary>
    Private Sub GSF_005(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim strSQL As String
        strSQL = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim inputtoPresentationConn As New OleDb.OleDbConnection(m.strConnXLDB)
        If inputtoPresentationConn.State = ConnectionState.Closed Then inputtoPresentationConn.Open()
        Dim inputtoPresentationCmd As New OleDb.OleDbCommand(strSQL, inputtoPresentationConn)
        ' OleDb binds parameters by position, so these calls must stay in the same order as the ?
        ' placeholders; a Nothing key is sent as an empty string.
        inputtoPresentationCmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        inputtoPresentationCmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        inputtoPresentationCmd.Parameters.AddWithValue("@csrno", csrno)
        Dim inputtoPresentationDR As OleDb.OleDbDataReader = inputtoPresentationCmd.ExecuteReader
        inputtoPresentationDR.Read()
        Dim xxBonusAmount As Double
        Dim MA As Integer
        Dim xModeYly As Double

        ' These are shared fields, so they are reset here. For years before 15, FABrate stays at
        ' this zero because FindFABrate is not called then.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0

        ' PoltermCtr runs from 1 to Policyterm, one pass per policy year.
        Do While PoltermCtr < inputtoPresentationDR("Policyterm")
            PoltermCtr += 1
            xcsrno = inputtoPresentationDR("CSRNo")
            xpsrno1 = inputtoPresentationDR("psrno1")
            xpsrno2 = inputtoPresentationDR("psrno2")
            xSOcount = inputtoPresentationDR("SettlementOptionNumber")
            xAge = inputtoPresentationDR("EntryAge") + (PoltermCtr - 1)
            ' The start year is the four characters at position 7 of DOC, plus the elapsed years.
            xYear = Math.Round(Val(Mid(inputtoPresentationDR("DOC"), 7, 4)) + (PoltermCtr - 1))
            xSA = inputtoPresentationDR("BaseSumAssured")
            xPlanCode = "005"
            xPolterm = inputtoPresentationDR("PolicyTerm")
            xPrmTerm = inputtoPresentationDR("premiumterm")
            xsaMultiplier = 1
            xSBMat = 0
            ' Sets the sum-assured multiplier: 2 for plan "88", 3 for "133", and 1 otherwise.
            If inputtoPresentationDR("Plancode") = "88" Then
                xsaMultiplier = 2
            ElseIf inputtoPresentationDR("Plancode") <> "133" Then
                xsaMultiplier = 1
            Else
                xsaMultiplier = 3
            End If
            xbonusRate = inputtoPresentationDR("ProjectedBonusRate")
            ' Bonus accrues per 1000 of sum assured for each year elapsed, e.g. rate 40, SA
            ' 100000, year 5 gives 40*100000*5/1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

            If PoltermCtr >= 15 Then
                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)

            xlaRate = 0
            xlaAmount = 0
            xTRSA = inputtoPresentationDR("TermSumAssured")
            xCIRsa = inputtoPresentationDR("CIRSumAssured")
            XMode = inputtoPresentationDR("PremiumMode")
            '---- Accident benefit
            MA = 0
            ' MA is the number of payments per year, taken from the first letter of the mode: Y or
            ' S 1, H 2, Q 4, M 12.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                MA = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                MA = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                MA = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                MA = 12
            End If
            xModeYly = xaccsa / 1000 / MA
            '----------------------------------------
            If xAge <= 70 Then
                xaccsa = inputtoPresentationDR("AccSumAssured")
            Else
                xaccsa = 0
            End If
            ' After the premium term, premium and accident cover drop to zero. Within the term but
            ' past age 70, the previous year's modal premium is reduced and re-annualised with MA.
            If PoltermCtr > inputtoPresentationDR("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
                xaccsa = 0
            ElseIf xAge > 70 Then
                xModalPremium -= xModeYly
                xAnnualisedPremium = Math.Round(xModalPremium * MA)
                xaccsa = 0
            Else
                ' Ordinary monthly and ECS monthly are told apart by the "Mon" and "M-ECS"
                ' prefixes.
                If Mid(XMode, 1, 1) = "Y" Then
                    xModalPremium = inputtoPresentationDR("BaseYlyPremium") + inputtoPresentationDR("AccYlyPremium") + inputtoPresentationDR("TRYlyPremium") + inputtoPresentationDR("CIRYlyPremium") + inputtoPresentationDR("CHLDPWBYlyPremium")
                    xAnnualisedPremium = xModalPremium
                ElseIf Mid(XMode, 1, 1) = "H" Then
                    xModalPremium = inputtoPresentationDR("BaseHlyPremium") + inputtoPresentationDR("AccHlyPremium") + inputtoPresentationDR("TRHlyPremium") + inputtoPresentationDR("CIRHlyPremium") + inputtoPresentationDR("CHLDPWBHlyPremium")
                    xAnnualisedPremium = xModalPremium * 2
                ElseIf Mid(XMode, 1, 1) = "Q" Then
                    xModalPremium = inputtoPresentationDR("BaseQlyPremium") + inputtoPresentationDR("AccQlyPremium") + inputtoPresentationDR("TRQlyPremium") + inputtoPresentationDR("CIRQlyPremium") + inputtoPresentationDR("CHLDPWBQlyPremium")
                    xAnnualisedPremium = xModalPremium * 4
                ElseIf Mid(XMode, 1, 3) = "Mon" Then
                    xModalPremium = inputtoPresentationDR("BaseMlyORDPremium") + inputtoPresentationDR("AccMlyORDPremium") + inputtoPresentationDR("TRMlyORDPremium") + inputtoPresentationDR("CIRMlyORDPremium") + inputtoPresentationDR("CHLDPWBMlyORDPremium")
                    xAnnualisedPremium = xModalPremium * 12
                ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                    xModalPremium = inputtoPresentationDR("BaseMlyECSPremium") + inputtoPresentationDR("AccMlyECSPremium") + inputtoPresentationDR("TRMlyECSPremium") + inputtoPresentationDR("CIRMlyECSPremium") + inputtoPresentationDR("CHLDPWBMlyECSPremium")
                    xAnnualisedPremium = xModalPremium * 12
                End If
            End If


            xxBonusAmount = 0
            ' Within the premium term, the guaranteed part grows linearly, e.g. SA 100000, term
            ' 20, year 5 gives 25000; after the term it is the full SA. Bonus is added only from
            ' year 4, counting PoltermCtr-1 years.
            If PoltermCtr <= inputtoPresentationDR("Premiumterm") Then
                xxBonusAmount = Math.Round((xSA * PoltermCtr) / inputtoPresentationDR("Premiumterm"))
                If PoltermCtr <= 3 Then
                    xxBonusAmount = xxBonusAmount + 0
                Else
                    xxBonusAmount = xxBonusAmount + xbonusRate * xSA * (PoltermCtr - 1) / 1000
                End If

                xSBMat = 0
                FindSVFactorWL(PoltermCtr - 1, inputtoPresentationDR("PolicyTerm"))

                ' svfactor is a percentage set by FindSVFactorWL. The loan is 90% of SV, rounded
                ' down to a multiple of 250, e.g. SV 10100 gives 9090, then 9000.
                xSV = Math.Round(xxBonusAmount * svfactor / 100)
                xLoan = xSV * 0.9
                xLoan = xLoan - (xLoan Mod 250)
            Else
                xxBonusAmount = xSA
                If PoltermCtr <= 3 Then
                    xxBonusAmount = xxBonusAmount + 0
                Else
                    xxBonusAmount = xxBonusAmount + xbonusRate * xSA * (PoltermCtr - 1) / 1000
                End If

                xSBMat = 0
                FindSVFactorWL(PoltermCtr - 1, inputtoPresentationDR("PolicyTerm"))

                xSV = Math.Round(xxBonusAmount * svfactor / 100)
                xLoan = xSV * 0.9
                xLoan = xLoan - (xLoan Mod 250)
            End If
            ' No surrender value or loan is shown in the first three years.
            If PoltermCtr < 4 Then
                xSV = 0
                xLoan = 0
            End If
            ' Death cover is SA times the multiplier, plus term rider SA, accrued bonus and FAB;
            ' accident cover adds the accident SA on top.
            xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            Dim ZZtaxslabSaved As Double
            ZZtaxslabSaved = m.TaxSlabSaved

            ' The tax slab is dropped for mode S, for a policy term under 10, or when SA is less
            ' than ten times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                ZZtaxslabSaved = 0
            ElseIf inputtoPresentationDR("PolicyTerm") < 10 Then
                ZZtaxslabSaved = 0
            ElseIf (xSA / xAnnualisedPremium) < 10 Then
                ZZtaxslabSaved = 0
            End If
            Dim ZZAnnualisedPremiumPT2 As Double
            ZZAnnualisedPremiumPT2 = 0
            ' Only up to 100000 of premium counts for tax, e.g. premium 120000 at slab 30 saves
            ' 30000, leaving 90000 net.
            If xAnnualisedPremium <= 100000 Then
                ZZAnnualisedPremiumPT2 = xAnnualisedPremium
            Else
                ZZAnnualisedPremiumPT2 = 100000
            End If
            ZZtaxSaved = Math.Round(ZZAnnualisedPremiumPT2 * ZZtaxslabSaved / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            WriteLineInCashFlowEND()
        Loop
        inputtoPresentationConn.Close()
        inputtoPresentationConn.Dispose()
        inputtoPresentationConn = Nothing
        inputtoPresentationCmd.Dispose()
        inputtoPresentationCmd = Nothing

        ' Maturity uses the values left from the final year of the loop.
        xSBMat = xSA + xBonusAmount + xFABamount
        CommonMatRoutine()
    End Sub

End Class
