' Builds a year-by-year cash-flow illustration for plan 002 from one row of inputtoPresentation.
' GSF_002 reads the row matching the three keys, then for each policy year fills shared class
' fields (age, year, bonus, premium, surrender value, loan, risk cover, tax saving) and hands them
' to WriteLineInCashFlowEND. FindFABrate and FindSVFactorWL are called inside the loop, and the
' loop reads FABrate and svfactor after those calls. After the loop, the maturity value is set and
' CommonMatRoutine runs on the fields left from the final year.
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_002(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim srcCmd As OleDbCommand
        Dim rs As OleDbDataReader
        Dim strSQL As String
        Dim srcConn As OleDbConnection
        strSQL = "select * from inputtoPresentation " & _
            "where PSRNO1=? and psrno2=? and csrno=?"
        srcConn = New OleDbConnection(m.strConnXLDB)
        If srcConn.State = ConnectionState.Closed Then srcConn.Open()

        srcCmd = New OleDbCommand(strSQL, srcConn)
        ' OleDb parameters bind by position, so these three must stay in the order of the ?
        ' placeholders; Nothing keys are sent as empty strings.
        srcCmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        srcCmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        srcCmd.Parameters.AddWithValue("@csrno", csrno)
        rs = srcCmd.ExecuteReader
        ' Only the first matching row is used.
        rs.Read()
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        ' One pass per policy year, with PoltermCtr running from 1 to Policyterm.
        While PoltermCtr < rs("Policyterm")
            PoltermCtr += 1
            xcsrno = rs("CSRNo")
            xpsrno1 = rs("psrno1")
            xpsrno2 = rs("psrno2")
            xSOcount = rs("SettlementOptionNumber")
            xAge = rs("EntryAge") + (PoltermCtr - 1)
            ' Characters 7 to 10 of DOC are read as the start year, and the year count is added to
            ' it.
            xYear = Math.Round(Val(Mid(rs("DOC"), 7, 4)) + (PoltermCtr - 1))
            xSA = rs("BaseSumAssured")
            xPlanCode = "002"
            xPolterm = rs("PolicyTerm")
            xPrmTerm = rs("premiumterm")
            xsaMultiplier = 1
            xSBMat = 0
            xsaMultiplier = 1 'set sa multiplier = 1 for CI,WL ifd
            xbonusRate = rs("ProjectedBonusRate")
            ' Bonus accrues over all years so far; for example, rate 40, sum assured 100000 and
            ' year 5 give 40*100000*5/1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000) 'PoltermCtr = prem counter
            ' FindFABrate is only called from year 15 on. The next line copies FABrate into
            ' xFABrate, so the zero set here does not last.
            If PoltermCtr >= 15 Then FindFABrate(PoltermCtr, xSA) Else xFABrate = 0
            xFABrate = FABrate
            xFABamount = Math.Round(xSA * FABrate / 1000)
            xlaRate = 0
            xlaAmount = 0
            xTRSA = rs("TermSumAssured")
            xCIRsa = rs("CIRSumAssured")
            'premium
            XMode = rs("PremiumMode")
            Dim xNoPayPt As Integer
            xNoPayPt = 0
            ' Payments per year by the first letter of the mode: Y and S give 1, H gives 2, Q
            ' gives 4, M gives 12.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then xNoPayPt = 1 _
            Else If Mid(XMode, 1, 1) = "H" Then xNoPayPt = 2 _
            Else If Mid(XMode, 1, 1) = "Q" Then xNoPayPt = 4 _
            Else If Mid(XMode, 1, 1) = "M" Then xNoPayPt = 12
            Dim accrate As Double
            ' accrate is worked out before xaccsa is refreshed on the next line, so it uses the
            ' value left by the previous year.
            accrate = (xaccsa / 1000) / xNoPayPt
            If CDbl(xAge) <= 70 Then xaccsa = rs("AccSumAssured") _
            Else xaccsa = 0
            If PoltermCtr > rs("Policyterm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
                xaccsa = 0
            Else
                ' Past age 70 the accident cover is dropped and accrate is taken off the modal
                ' premium carried from the previous year.
                If CDbl(xAge) > 70 Then
                    xModalPremium = xModalPremium - accrate

                    xAnnualisedPremium = Math.Round(xModalPremium * xNoPayPt)
                    xaccsa = 0
                ElseIf Mid(XMode, 1, 1) = "Y" Then
                    xModalPremium = rs("BaseYlyPremium") + rs("AccYlyPremium") _
                                 + rs("TRYlyPremium") + rs("CIRYlyPremium") _
                                 + rs("CHLDPWBYlyPremium")

                    xAnnualisedPremium = xModalPremium
                ElseIf Mid(XMode, 1, 1) = "H" Then
                    xModalPremium = rs("BaseHlyPremium") + rs("AccHlyPremium") _
                                 + rs("TRHlyPremium") + rs("CIRHlyPremium") _
                                 + rs("CHLDPWBHlyPremium")

                    xAnnualisedPremium = xModalPremium * 2
                ElseIf Mid(XMode, 1, 1) = "Q" Then
                    xModalPremium = rs("BaseQlyPremium") + rs("AccQlyPremium") _
                                 + rs("TRQlyPremium") + rs("CIRQlyPremium") _
                                 + rs("CHLDPWBQlyPremium")

                    xAnnualisedPremium = xModalPremium * 4
                ElseIf Mid(XMode, 1, 3) = "Mon" Then
                    xModalPremium = rs("BaseMlyORDPremium") + rs("AccMlyORDPremium") _
                                 + rs("TRMlyORDPremium") + rs("CIRMlyORDPremium") _
                                 + rs("CHLDPWBMlyORDPremium")

                    xAnnualisedPremium = xModalPremium * 12
                ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                    xModalPremium = rs("BaseMlyECSPremium") + rs("AccMlyECSPremium") _
                                 + rs("TRMlyECSPremium") + rs("CIRMlyECSPremium") _
                                 + rs("CHLDPWBMlyECSPremium")

                    xAnnualisedPremium = xModalPremium * 12
                End If
            End If


            Dim ZZPaidUpValue As Double
            ZZPaidUpValue = 0
            ' Once premiums are fully paid the paid-up value is the full sum assured. Before that
            ' it is prorated, as in the other branch: sum assured 100000, year 4, premium term 10
            ' gives 40000, plus bonus 40*100000*3/1000 = 12000, for 52000. Bonus is added only
            ' after year 3.
            If PoltermCtr > rs("Premiumterm") Then
                'L'ASSURE A PAYE SES PRIMES
                ZZPaidUpValue = xSA
                ZZPaidUpValue = If(PoltermCtr <= 3, ZZPaidUpValue + 0, ZZPaidUpValue + xbonusRate * xSA * (PoltermCtr - 1) / 1000)
                xSBMat = 0

                FindSVFactorWL(PoltermCtr - 1, rs("PolicyTerm"))

                xSV = Math.Round((ZZPaidUpValue * svfactor) / 100)
                xLoan = xSV * 0.9
                ' Loan is 90% of the surrender value, rounded down to a multiple of 250; for
                ' example, 10123 gives 9110.7, then 9000.
                xLoan = xLoan - (xLoan Mod 250)
            Else
                ZZPaidUpValue = Math.Round((xSA * PoltermCtr) / rs("Premiumterm"))
                ZZPaidUpValue = If(PoltermCtr <= 3, ZZPaidUpValue + 0, ZZPaidUpValue + xbonusRate * xSA * (PoltermCtr - 1) / 1000)
                xSBMat = 0

                FindSVFactorWL(PoltermCtr - 1, rs("PolicyTerm"))

                xSV = Math.Round((ZZPaidUpValue * svfactor) / 100)
                xLoan = xSV * 0.9
                xLoan = xLoan - (xLoan Mod 250)
            End If


            ' No surrender value or loan is shown in the first three years.
            If PoltermCtr < 4 Then
                xSV = 0
                xLoan = 0
            End If

            xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover


            Dim ZZxTaxSaver As Double
            Dim ZZxAnnualPremium As Double

            ZZxTaxSaver = m.TaxSlabSaved
            ZZxAnnualPremium = 0


            ' Tax saving is zeroed for single pay, for policy terms under 10, or when sum assured
            ' is under ten times the annual premium (100000 / 12000 = 8.33 gives zero).
            If Mid(XMode, 1, 1) = "S" Then 'single pay
                ZZxTaxSaver = 0
            Else
                If rs("PolicyTerm") < 10 Then
                    ZZxTaxSaver = 0
                Else
                    If (xSA / xAnnualisedPremium) < 10 Then
                        ZZxTaxSaver = 0
                    End If
                End If
            End If

            ' Premium counted for tax is capped at 100000, so 120000 at a 30 slab saves 30000.
            If xAnnualisedPremium <= 100000 Then ZZxAnnualPremium = xAnnualisedPremium Else ZZxAnnualPremium = 100000

            ZZtaxSaved = Math.Round((ZZxAnnualPremium * ZZxTaxSaver) / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved


            WriteLineInCashFlowEND()
        End While 'PoltermCtr < rs("Policyterm")
        srcConn.Close()
        srcConn.Dispose()
        srcConn = Nothing
        srcCmd.Dispose()
        srcCmd = Nothing
        ' Maturity uses the final year's bonus and FAB amounts before CommonMatRoutine runs.
        xSBMat = xSA + xBonusAmount + xFABamount
        CommonMatRoutine()
    End Sub


End Class
