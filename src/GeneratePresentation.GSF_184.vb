' Projects a year-by-year cash-flow illustration for one policy record. GSF_184 reads the single
' inputtoPresentation row matched on both PSR numbers and the CSR number. For each policy year it
' fills the form's shared x-prefixed fields with age, calendar year, premiums, bonus, risk cover,
' survival benefit, surrender and loan values and tax saving, then calls WriteLineInCashFlowMB to
' record that year. Entry age decides how many opening years take a guarantee-addition path
' instead of the bonus path. After the loop one extra CashFlowSheet row is inserted for the year
' after the term, carrying the final survival payment.
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects the query to match at least one row; only the first row is used for every projected
    ''' year.
    ''' </summary>
    Private Sub GSF_184(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim Age, polterm As Integer
        Dim PlanCode As String
        Dim strSQLQuery As String
        Dim strConnection1, strConnection2 As OleDb.OleDbConnection
        Dim cmd1, cmd2 As OleDb.OleDbCommand
        Dim ModeFactor As Integer

        Dim dtr1 As OleDb.OleDbDataReader

        Dim GACO As Integer 'Guarantee Addition Calculation Option

        Dim TotalNSP As Double

        Dim SBMatValue As Double

        Dim ModalPremFor15 As Double
        Dim SBMatPV, GASBMatPV As Double
        Dim ratefab, endsv As Double


        strSQLQuery = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        strConnection1 = New OleDb.OleDbConnection(m.strConnXLDB)
        Try
        If strConnection1.State = ConnectionState.Closed Then strConnection1.Open()
        cmd1 = New OleDb.OleDbCommand(strSQLQuery, strConnection1)
        cmd1.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmd1.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        cmd1.Parameters.AddWithValue("@csrno", csrno)
        dtr1 = cmd1.ExecuteReader
        dtr1.Read()
        ' PoltermCtr drives the loop, and xNaturalRiskCover must start at 0 because the
        ' guarantee-addition branch compounds it from the previous year's value.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        xNaturalRiskCover = 0

        Age = dtr1("EntryAge")
        xSOcount = dtr1("SettlementOptionNumber")
        PlanCode = dtr1("PlanCode")
        polterm = dtr1("policyterm")

        GASBMatPV = 0
        ' Maps entry age to the number of opening years on the guarantee-addition path: 12→0,
        ' 11→1, 3 to 10→2, 2→3, 1→4, 0→5, any other age→0. For entry age 1, years 1 to 4 decrement
        ' GACO from 4 to 0, and year 5 onward takes the bonus branch.
        GACO = 0
        If Age = 12 Then
            GACO = 0
        End If
        If Age = 11 Then
            GACO = 1
        End If
        If Age = 10 Or Age = 9 Or Age = 8 Or Age = 7 Or Age = 6 Or Age = 5 Then
            GACO = 2
        End If
        If Age = 4 Then
            GACO = 2
        End If
        If Age = 3 Then
            GACO = 2
        End If
        If Age = 2 Then
            GACO = 3
        End If
        If Age = 1 Then
            GACO = 4
        End If
        If Age = 0 Then
            GACO = 5
        End If


        SBMatPV = 0


        ' Runs once per policy year, with PoltermCtr taking the values 1 to polterm.
        While PoltermCtr < polterm
            PoltermCtr += 1
            xPolterm = dtr1("PolicyTerm")
            xPrmTerm = dtr1("PremiumTerm")
            xPlanCode = dtr1("PlanCode")
            xcsrno = dtr1("CSRNo")
            xpsrno1 = dtr1("psrno1")
            xpsrno2 = dtr1("psrno2")

            xAge = dtr1("EntryAge") + (PoltermCtr - 1)
            ' Reads four characters starting at position 7 of DOC as the start year (a dd/mm/yyyy
            ' text fits this), then adds the years already elapsed.
            xYear = CInt(Val(Mid(dtr1("DOC"), 7, 4)) + (PoltermCtr - 1))

            xSA = dtr1("BaseSumAssured")

            xsaMultiplier = 1


            xbonusRate = dtr1("ProjectedBonusRate")
            xBonusAmount = 0
            xFABrate = dtr1("projectedFAB")
            ' FAB rate is per 1000 of sum assured: SA 200000 at rate 50 gives 10000.
            xFABamount = Math.Round((xSA * xFABrate) / 1000)
            xlaRate = 0
            xlaAmount = 0

            xTRSA = dtr1("TermSumAssured")
            xCIRsa = dtr1("CIRSumAssured")

            xMode = dtr1("PremiumMode")
            ' Payments per year, taken from the first letter of the mode; an unknown letter gives
            ' 0. It is used only for the over-70 premium case.
            ModeFactor = 0
            If Mid(xMode, 1, 1) = "Y" Then
                ModeFactor = 1
            ElseIf Mid(xMode, 1, 1) = "H" Then
                ModeFactor = 2
            ElseIf Mid(xMode, 1, 1) = "Q" Then
                ModeFactor = 4
            ElseIf Mid(xMode, 1, 1) = "M" Then
                ModeFactor = 12
            End If


            ModalPremFor15 = 0
            TotalNSP = 0


            ' Accident cover applies only while the projected age is 70 or below.
            If Val(xAge) <= 70 Then
                xaccsa = dtr1("AccSumAssured")
            Else
                xaccsa = 0
            End If


            ' Once the premium-paying term has passed, no premium is projected.
            If PoltermCtr > dtr1("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else


                If Val(xAge) > 70 Then

                    ' ModalPremFor15 is 0, so over age 70 the modal premium keeps last year's
                    ' value and is annualised with ModeFactor.
                    xModalPremium -= ModalPremFor15
                    xAnnualisedPremium = Math.Round(xModalPremium * ModeFactor)

                ElseIf Val(xAge) >= 0 And Val(xAge) < 71 Then
                    If Mid(xMode, 1, 1) = "Y" Then
                        ' Annualised premium is the modal premium times payments per year;
                        ' TotalNSP is that total without the child PWB rider part.
                        xModalPremium = dtr1("BaseYlyPremium") + dtr1("AccYlyPremium") + dtr1("TRYlyPremium") + dtr1("CIRYlyPremium") + dtr1("CHLDPWBYlyPremium")


                        xAnnualisedPremium = xModalPremium
                        TotalNSP = xAnnualisedPremium - dtr1("CHLDPWBYlyPremium")

                    ElseIf Mid(xMode, 1, 1) = "H" Then
                        xModalPremium = (dtr1("BaseHlyPremium") + dtr1("AccHlyPremium") + dtr1("TRHlyPremium") + dtr1("CIRHlyPremium") + dtr1("CHLDPWBHlyPremium"))


                        xAnnualisedPremium = xModalPremium * 2
                        TotalNSP = xAnnualisedPremium - (dtr1("CHLDPWBHlyPremium") * 2)

                    ElseIf Mid(xMode, 1, 1) = "Q" Then

                        xModalPremium = (dtr1("BaseQlyPremium") + dtr1("AccQlyPremium") + dtr1("TRQlyPremium") + dtr1("CIRQlyPremium") + dtr1("CHLDPWBQlyPremium"))


                        xAnnualisedPremium = xModalPremium * 4
                        TotalNSP = xAnnualisedPremium - (dtr1("CHLDPWBQlyPremium") * 4)


                    ElseIf Mid(xMode, 1, 3) = "Mon" Then
                        ' A "Mon" prefix uses the ORD columns and "M-ECS" uses the ECS columns. A
                        ' mode matching no branch leaves last year's premium fields unchanged and
                        ' TotalNSP at 0.
                        xModalPremium = (dtr1("BaseMlyORDPremium") + dtr1("AccMlyORDPremium") + dtr1("TRMlyORDPremium") + dtr1("CIRMlyORDPremium") + dtr1("CHLDPWBMlyORDPremium"))


                        xAnnualisedPremium = xModalPremium * 12
                        TotalNSP = xAnnualisedPremium - (dtr1("CHLDPWBMlyORDPremium") * 12)

                    ElseIf Mid(xMode, 1, 5) = "M-ECS" Then
                        xModalPremium = (dtr1("BaseMlyECSPremium") + dtr1("AccMlyECSPremium") + dtr1("TRMlyECSPremium") + dtr1("CIRMlyECSPremium") + dtr1("CHLDPWBMlyECSPremium"))

                        xAnnualisedPremium = xModalPremium * 12
                        TotalNSP = xAnnualisedPremium - (dtr1("CHLDPWBMlyECSPremium") * 12)

                    End If

                End If

            End If


            ' Default surrender value is 90% of premiums paid before this year, and it is zero in
            ' years 1 to 3. Both branches below may replace it.
            If Not (PoltermCtr = 1 Or PoltermCtr = 2 Or PoltermCtr = 3) Then
                SBMatValue = xAnnualisedPremium * (PoltermCtr - 1)
                xSV = Math.Round(SBMatValue * 0.9)
                xLoan = xSV * 0.9
                ' Rounds the loan down to a multiple of 250: SV 10300 gives 9270, less 20, so
                ' 9250.
                xLoan = xLoan - (xLoan Mod 250)
            Else
                xSV = 0
                xLoan = 0
            End If


            If GACO <= 0 Then
                ' Bonus accrued for completed years; the risk cover just below counts the current
                ' year as well.
                xBonusAmount = ((PoltermCtr - 1) * xSA * xbonusRate) / 1000
                xNaturalRiskCover = xSA + (PoltermCtr * xSA * xbonusRate / 1000) + xFABamount
                xAccidentRiskCover = xNaturalRiskCover

                ' In the last five years the death cover falls back to the base sum assured.
                If (PoltermCtr > polterm - 5) Then
                    xNaturalRiskCover = xSA
                    xAccidentRiskCover = xNaturalRiskCover
                End If
                xSBMat = 0

                ' Survival benefits: 30% of SA plus accrued bonus four years before maturity, then
                ' 15% in each of the last four years. SBMatPV totals them.
                If PoltermCtr = xPolterm - 4 Then
                    xSBMat = dtr1("BaseSumAssured") * 0.3 + xBonusAmount
                    SBMatPV = xSBMat
                End If
                If PoltermCtr = xPolterm - 3 Then
                    xSBMat = (dtr1("BaseSumAssured") * 0.15)
                    SBMatPV += xSBMat

                End If
                If PoltermCtr = xPolterm - 2 Then
                    xSBMat = (dtr1("BaseSumAssured") * 0.15)
                    SBMatPV += xSBMat
                End If
                If PoltermCtr = xPolterm - 1 Then
                    xSBMat = (dtr1("BaseSumAssured") * 0.15)
                    SBMatPV += xSBMat
                End If
                If PoltermCtr = xPolterm - 0 Then
                    xSBMat = (dtr1("BaseSumAssured") * 0.15)
                    SBMatPV += xSBMat
                End If
                Dim TotalSumAssured As Double
                TotalSumAssured = 0
                ' During the premium term the paid-up sum assured is SA × (year−1)/premium term
                ' plus accrued bonus; after it, full SA plus bonus.
                If PoltermCtr < xPrmTerm Then
                    TotalSumAssured = (xSA * (PoltermCtr - 1) / xPrmTerm) + ((xbonusRate * xSA * (PoltermCtr - 1) / 1000))
                Else
                    TotalSumAssured = xSA + ((xbonusRate * xSA * (PoltermCtr - 1) / 1000))
                End If


                ' svfactor, a percentage, is read right after FindSVFactorEND runs for this year
                ' and term.
                FindSVFactorEND(PoltermCtr, xPolterm)

                ' Here the paid-up-value surrender value replaces the premium-based one set
                ' earlier.
                If PoltermCtr <= 3 Then
                    xSV = 0
                    xLoan = 0
                Else


                    xSV = Math.Round(TotalSumAssured * svfactor / 100)
                    xLoan = xSV * 0.9
                    xLoan = xLoan - (xLoan Mod 250)
                End If

                ratefab = (xFABrate * dtr1("Basesumassured")) / 1000

                ' In the last five years the surrender value becomes the present value of the
                ' remaining 15% installments plus FAB, discounted at 7% a year (the divisors are
                ' 1.07, 1.07², up to 1.07⁵).
                If PoltermCtr = xPolterm - 4 Then

                    xSV = 0
                    xSV = dtr1("BaseSumAssured") * 0.15 / 1.07
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.1449)
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.225043)
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.31079601)
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.4025517307)
                    xSV = Math.Round(xSV + (ratefab / 1.4025517307))
                    xLoan = xSV * 0.9
                    xLoan = xLoan - (xLoan Mod 250)
                End If

                If PoltermCtr = xPolterm - 3 Then
                    xSV = 0
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.07)
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.1449)
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.225043)
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.31079601)
                    xSV = Math.Round(xSV + (ratefab / 1.31079601))
                    xLoan = xSV * 0.9
                    xLoan = xLoan - (xLoan Mod 250)
                End If
                If PoltermCtr = xPolterm - 2 Then
                    xSV = 0
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.07)
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.1449)
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.225043)
                    xSV = Math.Round(xSV + (ratefab / 1.225043))
                    xLoan = xSV * 0.9
                    xLoan = xLoan - (xLoan Mod 250)
                End If
                ' Example for SA 100000 and FAB rate 0: 15000/1.07 + 15000/1.1449 gives 27120. The
                ' loan is 24408, rounded down to 24250.
                If PoltermCtr = xPolterm - 1 Then
                    xSV = 0
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.07)
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.1449)
                    xSV = Math.Round(xSV + (ratefab / 1.1449))
                    xLoan = xSV * 0.9
                    xLoan = xLoan - (xLoan Mod 250)
                End If
                If PoltermCtr = xPolterm - 0 Then
                    xSV = 0
                    xSV = xSV + (dtr1("BaseSumAssured") * 0.15 / 1.07)
                    xSV = Math.Round(xSV + (ratefab / 1.07))
                    xLoan = xSV * 0.9
                    xLoan = xLoan - (xLoan Mod 250)
                End If

            Else

                ' Uses up one guarantee-addition year, so the bonus branch takes over once GACO
                ' reaches 0.
                GACO = GACO - 1


                ' Cover grows 3% on last year's figure and adds this year's premium net of the
                ' child rider.
                xNaturalRiskCover = xNaturalRiskCover * 1.03
                xNaturalRiskCover += TotalNSP

                xAccidentRiskCover = xNaturalRiskCover


                xBonusAmount = 0
                ' Surrender value is 90% of net premiums for completed years. GASBMatPV keeps it
                ' before the years 1 to 3 zeroing below.
                endsv = TotalNSP * ((PoltermCtr - 1))
                xSV = Math.Round(endsv * 0.9)


                xLoan = xSV * 0.9
                xLoan = xLoan - (xLoan Mod 250)
                GASBMatPV = xSV

                If PoltermCtr = 1 Or PoltermCtr = 2 Or PoltermCtr = 3 Then
                    xSV = 0
                    xLoan = 0

                End If

            End If
            Dim staxrate As Double
            ' Tax saving rate is zero for modes starting with "S", for terms under 10 years, or
            ' when SA is less than ten times the annualised premium.
            staxrate = m.TaxSlabSaved
            If Mid(xMode, 1, 1) = "S" Then
                staxrate = 0
            Else

                If dtr1("PolicyTerm") < 10 Then
                    staxrate = 0
                ElseIf xSA / xAnnualisedPremium < 10 Then
                    staxrate = 0

                End If


            End If
            Dim staxsavingpremiumlimit As Double
            staxsavingpremiumlimit = 0
            ' Caps the premium eligible for tax saving at 100000. For a premium of 120000 at rate
            ' 30, tax saved is 30000 and the post-tax premium is 90000.
            If xAnnualisedPremium > 100000 Then
                staxsavingpremiumlimit = 100000
            Else
                staxsavingpremiumlimit = xAnnualisedPremium
            End If
            ZZtaxSaved = Math.Round(staxsavingpremiumlimit * staxrate / 100)

            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            ' Refreshes the term fields so the next year's maturity checks compare against the
            ' row's values.
            xPlanCode = dtr1("plancode")
            xPolterm = dtr1("PolicyTerm")
            xPrmTerm = dtr1("PremiumTerm")

            ' Survival benefit is shown only from year 8 onward.
            If PoltermCtr < 8 Then
                xSBMat = 0
            End If

            ' Records this year from the shared fields set above.
            WriteLineInCashFlowMB()

        End While
        Finally
        ' Closing the reader before the connection releases the row and the connection even if a
        ' read or conversion fails mid-loop.
        If dtr1 IsNot Nothing Then dtr1.Close()
        strConnection1.Close()
        strConnection1.Dispose()
        strConnection1 = Nothing
        If cmd1 IsNot Nothing Then cmd1.Dispose()
        cmd1 = Nothing
        End Try

        ' Post-term row: FAB is recomputed unrounded, and age and year step one past the last
        ' projected year.
        xFABamount = xFABrate * xSA / 1000

        xAge = Val(xAge) + 1
        xYear += 1


        ' The final row carries the last 15% installment plus FAB.
        xSBMat = (xSA * 0.15) + xFABamount

        Dim str As String
        ' Text values go through ? placeholders, while numeric values are concatenated into the
        ' SQL. Premium, surrender, loan, cover, tax and sum-assured columns are written as 0.
        str = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        str = str & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium,xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values(" & "?,?," & xcsrno & "," & xAge & "," & xYear & "," & 0 & "," & xmult & "," & xbonusRate & ","
        str = str & xBonusAmount & "," & xFABrate & "," & xFABamount & "," & xlaRate & "," & xlaAmount & "," & 0 & "," & xTRSA & "," & xCIRsa & ",?," & xModalPremium & "," & 0 & "," & 0 & "," & 0 & "," & 0 & "," & 0 & "," & xSBMat & "," & 0 & "," & 0 & "," & xPolterm & "," & xPrmTerm & ",?)"

        strConnection2 = New OleDb.OleDbConnection(m.strConnXLDB)
        If strConnection2.State = ConnectionState.Closed Then strConnection2.Open()
        cmd2 = New OleDb.OleDbCommand(str, strConnection2)
        ' OleDb binds parameters by position, so these four additions must stay in the order of
        ' the ? marks: psr1, psr2, mode, plancode.
        cmd2.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        cmd2.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        cmd2.Parameters.AddWithValue("@xMode", If(xMode, ""))
        cmd2.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))
        cmd2.ExecuteNonQuery()
        strConnection2.Close()
        strConnection2.Dispose()
        strConnection2 = Nothing
        cmd2.Dispose()
        cmd2 = Nothing

    End Sub

End Class
