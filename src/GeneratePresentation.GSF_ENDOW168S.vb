' Reads the single inputtoPresentation row keyed by the two PSR numbers and the CSR number, then
' loops once per policy year up to Policyterm. Each year it derives age, calendar year, bonus,
' FAB, premiums, surrender value, loan, survival benefit, risk covers and tax saved into
' form-level fields. It then calls WriteLineInCashFlowEND168, which takes those fields as they
' stand. Surrender values read svfactor right after each FindSVFactorEND call. After the loop one
' more CashFlowSheet row is inserted for the year after the term, carrying only the maturity
' amount and identifying values.
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form


    Private Sub GSF_ENDOW168S(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim conn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim rdr As OleDbDataReader
        Dim sqlString As String
        Dim conn3 As OleDb.OleDbConnection
        Dim cmd3 As System.Data.OleDb.OleDbCommand
        Dim sqlString3 As String
        Dim NoOfPremiumsPaid As Integer
        Dim accModalPremium As Double
        Dim premiumAmount As Double
        Dim svamount As Double
        Dim hvalue As Double
        Dim hvaluepa As Double

        ' OleDb binds ? placeholders by position, so the three parameters must be added in this
        ' order; their names are not matched.
        sqlString = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        conn = New OleDbConnection(m.strConnXLDB)
        Try
        If conn.State = ConnectionState.Closed Then conn.Open()
        cmd = New OleDbCommand(sqlString, conn)
        cmd.Parameters.AddWithValue("@psrno1", psrno1)
        cmd.Parameters.AddWithValue("@psrno2", psrno2)
        cmd.Parameters.AddWithValue("@csrno", csrno)
        rdr = cmd.ExecuteReader()

        ' Only the first matching row is used for the whole projection.
        rdr.Read()
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        Do While PoltermCtr < rdr.Item("Policyterm")
            PoltermCtr = PoltermCtr + 1
            xcsrno = rdr("CSRNo")
            xpsrno1 = rdr("psrno1")
            xpsrno2 = rdr("psrno2")
            xSOcount = rdr("SettlementOptionNumber")
            ' Age and calendar year rise by one per policy year: EntryAge 30 with DOC "15/06/2010"
            ' gives age 32 and year 2012 in year 3, taking characters 7 to 10 as the year.
            xAge = rdr("EntryAge") + (PoltermCtr - 1)
            xYear = Val(Mid(rdr("DOC"), 7, 4)) + (PoltermCtr - 1)                               'Calendar Year
            xSA = rdr("BaseSumAssured")
            xsaMultiplier = 1.0
            xbonusRate = rdr("ProjectedBonusRate")
            ' Bonus accrues linearly with the year: rate 40, SA 100000, year 5 gives
            ' 40*100000*5/1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * (PoltermCtr) / 1000)
            FABrate = rdr("Projectedfab")
            xFABrate = FABrate
            ' FAB does not grow with the year: SA 100000 at rate 50 gives 5000 every year.
            xFABamount = Math.Round(xSA * FABrate / 1000)
            xlaRate = 0
            xlaAmount = 0
            xTRSA = rdr("TermSumAssured")
            xCIRsa = rdr("CIRSumAssured")
            XMode = rdr("PremiumMode")

            ' Payments per year come from the mode's first letter; an unrecognised letter leaves
            ' 0.
            NoOfPremiumsPaid = 0
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                NoOfPremiumsPaid = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                NoOfPremiumsPaid = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                NoOfPremiumsPaid = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                NoOfPremiumsPaid = 12
            End If

            ' Computed before xaccsa is refreshed below, so it uses the previous year's accident
            ' sum assured: 50000 monthly gives 50000/1000/12, about 4.17.
            accModalPremium = xaccsa / 1000 / NoOfPremiumsPaid

            ' Accident cover stops once age passes 70.
            If xAge <= 70 Then
                xaccsa = rdr("AccSumAssured")
            Else
                xaccsa = 0
            End If

            premiumAmount = rdr("BaseSinglePremium")

            If PoltermCtr > rdr("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else
                ' The first year past 70 deducts the earlier accident premium once; from then on
                ' xaccsa is 0, so nothing more is deducted. Modes other than S keep the modal
                ' premium already held in the field.
                If xAge > 70 Then
                    xModalPremium = xModalPremium - accModalPremium      'accident modal premium removed from modal premium
                    xAnnualisedPremium = Math.Round(xModalPremium * NoOfPremiumsPaid)
                Else
                    If Mid(XMode, 1, 1) = "S" Then
                        xModalPremium = rdr("BaseSinglePremium") + rdr("AccSinglePremium") + rdr("TRSinglePremium") + rdr("CIRSinglePremium")
                        xAnnualisedPremium = xModalPremium
                    End If
                End If
            End If

            hvaluepa = 0
            hvalue = 0
            svamount = 0
            ' The surrender value schedule applies only when PremiumTerm is 1; otherwise xSV,
            ' xLoan and xSBMat keep their earlier values.
            If Val(rdr("PremiumTerm")) = 1 Then
                If PoltermCtr = 1 Then
                    xSV = 0
                    xLoan = 0
                    xSBMat = 0
                ElseIf PoltermCtr = 2 Or PoltermCtr = 3 Then
                    ' Premium 51000 gives SV 45900 and loan 41310, cut to the lower multiple of
                    ' 250, which is 41250.
                    xSV = Math.Round(premiumAmount * 0.9)
                    xLoan = xSV * 0.9
                    xLoan = xLoan - (xLoan Mod 250)
                ElseIf (PoltermCtr > 3) And (PoltermCtr < Val(rdr("Policyterm") - 2)) Then
                    xSV = Math.Round(premiumAmount * 0.9)
                    hvaluepa = (xSA * PoltermCtr * xbonusRate / 1000)
                    hvalue = hvaluepa
                    FindSVFactorEND((PoltermCtr - 1), rdr("PolicyTerm"))
                    svamount = hvalue * svfactor / 100
                    xSV = Math.Round(xSV + svamount)
                    xLoan = xSV * 0.9
                    xLoan = xLoan - (xLoan Mod 250)
                ElseIf PoltermCtr = Val(rdr("Policyterm") - 2) Then
                    xSV = Math.Round(premiumAmount * 0.9)
                    hvaluepa = (xSA * PoltermCtr * xbonusRate / 1000)
                    hvalue = hvaluepa
                    FindSVFactorEND((PoltermCtr - 1), rdr("PolicyTerm"))
                    svamount = hvalue * svfactor / 100
                    xSV = Math.Round(xSV + svamount)
                    xSBMat = xSA * 0.2
                    xSV = xSV - xSBMat
                    xLoan = 0
                ElseIf PoltermCtr = Val(rdr("Policyterm") - 1) Then
                    xSV = Math.Round(premiumAmount * 0.9)
                    hvaluepa = (xSA * PoltermCtr * xbonusRate / 1000)
                    hvalue = hvaluepa
                    FindSVFactorEND((PoltermCtr - 1), rdr("PolicyTerm"))
                    svamount = hvalue * svfactor / 100
                    xSV = Math.Round(xSV + svamount)
                    xSBMat = xSA * 0.2
                    xSV = xSV - (xSBMat * 2)
                    xLoan = 0
                ElseIf PoltermCtr = Val(rdr("Policyterm")) Then
                    xSV = Math.Round(premiumAmount * 0.9)
                    hvaluepa = (xSA * PoltermCtr * xbonusRate / 1000)
                    hvalue = hvaluepa
                    FindSVFactorEND((PoltermCtr - 1), rdr("PolicyTerm"))
                    svamount = hvalue * svfactor / 100
                    xSV = Math.Round(xSV + svamount)
                    xSBMat = xSA * 0.2
                    xSV = xSV - (xSBMat * 3)
                    xLoan = 0
                End If
            End If

            ' Natural cover is base SA plus term SA, accrued bonus and FAB; accident cover adds
            ' the accident sum assured on top.
            xNaturalRiskCover = xSA * xsaMultiplier + xTRSA + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            ' The saved tax rate is zeroed for single-premium mode, for terms under 10 years, or
            ' when SA is under ten times the annualised premium.
            Dim wTaxRate As Double = m.TaxSlabSaved
            If Mid(XMode, 1, 1) = "S" Then             'at inception no tax benefit on single pany premium so reduced from annualised premium 
                wTaxRate = 0                    'added on 10/12/2008
            ElseIf rdr("PolicyTerm") < 10 Then
                wTaxRate = 0
            ElseIf xSA / xAnnualisedPremium < 10 Then
                wTaxRate = 0
            End If

            Dim taxext As Double = 0
            ' The premium counted for tax is capped at 100000. Annualised 120000 at rate 30 saves
            ' 30000, leaving a net premium of 90000.
            If xAnnualisedPremium <= 100000 Then
                taxext = xAnnualisedPremium             'eligible for tax limit is 100000 in the year 2016-17
            Else
                taxext = 100000                         'eligible for tax limit is 100000 in the year 2016-17
            End If

            ZZtaxSaved = Math.Round(taxext * wTaxRate / 100)                  'for each year of PT

            ZZAnnualisedPremiumPT = (xAnnualisedPremium - ZZtaxSaved)
            xPlanCode = rdr("plancode")
            xPolterm = rdr("PolicyTerm")
            xPrmTerm = rdr("PremiumTerm")

            ' Called last in the loop so every field for this year is set before it runs.
            WriteLineInCashFlowEND168()
        Loop
        Finally
        ' Runs even when the loop throws; reader and command are checked because an early failure
        ' can leave them unset.
        If rdr IsNot Nothing Then rdr.Close()
        conn.Close()
        conn.Dispose()
        conn = Nothing
        If cmd IsNot Nothing Then cmd.Dispose()
        cmd = Nothing
        End Try

        ' The extra row falls one year past the final loop year. Its maturity amount is 40% of SA
        ' plus the final bonus and FAB: SA 100000, bonus 60000 and FAB 5000 give 105000.
        xAge = xAge + 1
        xYear = xYear + 1
        xSBMat = xSA * 0.4 + xBonusAmount + xFABamount
        ' All values except the PSR numbers and plan code are concatenated into the text, mostly
        ' as literal zeros, with mode written as the text '0'. The three ? are bound in order:
        ' xpsrno1, xpsrno2, xPlanCode.
        sqlString3 = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        sqlString3 = sqlString3 & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT ,xSVamount, xLoanamount,xSBMatAmount, xnaturalriskcover, xaccidentriskcover,xpolterm, xprmterm, xplancode)values("
        sqlString3 = sqlString3 & "?,?," & xcsrno & "," & xAge & "," & xYear & "," & 0 & "," & 0 & "," & 0 & ","
        sqlString3 = sqlString3 & "" & 0 & "," & 0 & "," & 0 & ",0,0," & 0 & "," & 0 & "," & 0 & ",'" & 0 & "'," _
            & 0 & "," & 0 & ",0,0," & 0 & "," & 0 & "," & xSBMat & "," & 0 & "," & 0 & "," _
            & xPolterm & "," & xPrmTerm & ",?)"

        ' A separate connection is used here because the first was closed in the Finally block.
        conn3 = New OleDbConnection(m.strConnXLDB)
        If conn3.State = ConnectionState.Closed Then conn3.Open()
        cmd3 = New OleDbCommand(sqlString3, conn3)
        cmd3.Parameters.AddWithValue("@xpsr1", xpsrno1)
        cmd3.Parameters.AddWithValue("@xpsr2", xpsrno2)
        cmd3.Parameters.AddWithValue("@xplancode", xPlanCode)
        cmd3.ExecuteNonQuery()
        conn3.Close()
        conn3.Dispose()
        conn3 = Nothing
        cmd3.Dispose()
        cmd3 = Nothing

    End Sub


End Class
