' Projects a single-premium policy year by year and writes its cash flow: one input row is read
' from inputtoPresentation, and each policy year gets its own line through
' WriteLineInCashFlowENDNONULIP802. Each year takes charges off the fund, grows it and deducts a
' fund management charge. Its end value becomes the next year's opening value through xFVBOY.
' After the loop, one more CashFlowSheet row is inserted for the year after the last, with the
' final fund value as the maturity amount. All the figures sit in class-level fields that the
' called helpers share.
Partial Public Class GeneratePresentation
    Inherits Form


    Private Sub GSF_802S_NOT_ULIP(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)


        ' OleDb binds the ? placeholders by position, not by name, so the two parameters added
        ' below must stay in this order.
        Dim strSQL As String = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=" & csrno


        Dim oCn As New OleDb.OleDbConnection(m.strConnXLDB)
        If oCn.State = ConnectionState.Closed Then
            oCn.Open()
        End If


        Dim oCmd As New OleDb.OleDbCommand(strSQL, oCn)
        oCmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        oCmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))

        Dim reader As OleDb.OleDbDataReader = Nothing

        Try
        reader = oCmd.ExecuteReader()

        ' Only the first matching row is read, and every year reuses it. If no row matches,
        ' nothing is written.
        If Not reader.Read() Then Exit Sub

        ' Counter and carried values start at zero so that year 1 has no opening fund (xFVBOY =
        ' 0).
        PoltermCtr = 0

        xbonusRate = 0
        xFABrate = 0

        FABrate = 0

        xFVBOY = 0

        While True

            ' The loop runs once per policy year. With a Policyterm of 0, no yearly lines are
            ' written.
            If Not (PoltermCtr < reader("Policyterm")) Then Exit While

            PoltermCtr = PoltermCtr + 1

            xcsrno = reader("CSRNo")
            xpsrno1 = reader("psrno1")
            xpsrno2 = reader("psrno2")

            xSOcount = reader("SettlementOptionNumber")
            XMode = Mid(reader("premiummode"), 1, 1)

            ' Age and calendar year step up by one per policy year. The year is read from
            ' characters 7 to 10 of DOC.
            xAge = reader("EntryAge") + (PoltermCtr - 1)

            xYear = Val(Mid(reader("DOC"), 7, 4)) + (PoltermCtr - 1)

            xSA = reader("BaseSumAssured")

            xSinglePremium = reader("BaseSinglePremium")
            xAnnualisedPremium = reader("BaseSinglePremium")
            xbonusRate = 0
            xBonusAmount = 0
            FABrate = 0
            xFABrate = FABrate
            xFABamount = 0

            xCIRbenSA = reader("CIRSumAssured")
            xFundGrowthRate = reader("ProjectedLA")

            xTRSA = 0
            xCIRsa = reader("CIRSumAssured")
            xaccsa = reader("AccSumAssured")


            xSV = 0
            xLoan = 0
            xSBMat = 0

            ' Only year 1 carries the premium and an allocation charge. Later years show zero
            ' premium.
            If Not PoltermCtr = 1 Then
                'SETTING PREMIUM AND PREMIUM ALLOCATION CHARGES TO ZERO FOR YOUNGER COVERS
                xAnnualisedPremium = 0
                xAllocationCharge = 0
            Else
                xAllocationCharge = xSinglePremium * xAllocationChargeRate
            End If


            MC = 0

            ' The helper leaves its rate in MC, which is reset to 0 just above. The charge applies
            ' to the sum at risk. For example, SA 500000, opening fund 100000 and MC 2 give
            ' 400000*2/1000 = 800, then 800*1.14 = 912.
            calmortcharge(xAge)
            xmortalityRate = MC

            xMortalitySA = xSA - xFVBOY
            If xMortalitySA < 0 Then xMortalitySA = 0

            xMortalityCharge = (xSA - xFVBOY) * MC / 1000

            If xMortalityCharge < 0 Then xMortalityCharge = 0

            xMortalityCharge = xMortalityCharge * 1.14
            xMortalityCharge = Math.Round(xMortalityCharge)

            xABchargeRate = 0.5
            ' The accident benefit charge is a flat 0.5 per thousand of the accident sum assured,
            ' with the same 1.14 uplift.
            xABcharge = (xaccsa * 0.5) / 1000
            xABcharge = xABcharge * 1.14
            xABcharge = Math.Round(xABcharge)

            calCIcharge(xAge)
            xCIcharge = xCIRsa * CIC / 1000

            xCIcharge = xCIcharge * 1.14
            xCIcharge = Math.Round(xCIcharge)

            ' Above age 59 the critical illness charge is dropped after it has been computed.
            If xAge > 59 Then
                xCIcharge = 0
                CIC = 0
            End If


            If Not PoltermCtr = 1 Then
                ' The admin charge grows 3% a year compounded. Year 3 gives 360*1.03^2 = 381.92,
                ' then *1.14 = 435.
                xPolAdminCh = 360 * ((1.03) ^ (PoltermCtr - 1))
            Else
                xPolAdminCh = 360
            End If
            xPolAdminCh = xPolAdminCh * 1.14
            xPolAdminCh = Math.Round(xPolAdminCh)

            xChargesExceptFMC = xAllocationCharge + xMortalityCharge + xABcharge + xCIcharge + xPolAdminCh

            ' Zeroed after the allocation charge has used it, so only year 1 adds the premium to
            ' the fund.
            If PoltermCtr > 1 Then xSinglePremium = 0

            xFundValueBeforeCharge = xSinglePremium + xFVBOY
            xInvestibleFund = xSinglePremium + xFVBOY - xChargesExceptFMC

            xFundAfterGrowth = xInvestibleFund * (1 + xFundGrowthRate / 100)
            xFundAfterGrowth = Math.Round(xFundAfterGrowth)
            xFundType = reader("ulipfundtype")

            ' The fund management charge rate is chosen from the first two letters of the fund
            ' type, ignoring case.
            If UCase(Mid(xFundType, 1, 2)) = "GR" Then
                xfmcrate = 0.8
            ElseIf UCase(Mid(xFundType, 1, 2)) = "BO" Then
                xfmcrate = 0.5
            ElseIf UCase(Mid(xFundType, 1, 2)) = "SE" Then
                xfmcrate = 0.6
            ElseIf UCase(Mid(xFundType, 1, 2)) = "BA" Then
                xfmcrate = 0.7
            Else
                ' For an unknown type, the Finally block still runs, but the closing insert after
                ' the loop is not reached.
                MsgBox("Fund Type Wrong")
                Exit Sub
            End If

            xFMC = xFundAfterGrowth * xfmcrate / 100
            xFMC = xFMC * 1.14
            xFMC = Math.Round(xFMC)
            ' For example, a grown fund of 100000 on a GR fund gives 800*1.14 = 912, leaving
            ' 99088. That value also becomes the surrender value.
            xFVEOY = xFundAfterGrowth - xFMC
            xFVEOY = Math.Round(xFVEOY)
            xSV = xFVEOY

            xNaturalRiskCover = xSA
            xNaturalRiskCover = Math.Round(xNaturalRiskCover)
            xAccidentRiskCover = xNaturalRiskCover + xaccsa


            Dim TaxSaved As Double

            TaxSaved = m.TaxSlabSaved
            ' No tax saving is shown for single mode, for terms under 10 years, or where the sum
            ' assured is under 10 times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                TaxSaved = 0
            ElseIf reader("PolicyTerm") < 10 Then
                TaxSaved = 0
            ElseIf xSA / xAnnualisedPremium < 10 Then
                TaxSaved = 0
            End If

            Dim ixAnnPre As Double
            ixAnnPre = 0

            ' The premium counted for tax is capped at 100000. A premium of 150000 at a 30% rate
            ' saves 30000.
            ixAnnPre = If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000)


            ZZtaxSaved = ixAnnPre * TaxSaved / 100
            ZZtaxSaved = Math.Round(ZZtaxSaved)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            xPlanCode = reader("plancode")
            xPolterm = reader("PolicyTerm")
            xPrmTerm = reader("PremiumTerm")

            WriteLineInCashFlowENDNONULIP802()

            ' The end value carries into the next year as its opening fund.
            xFVBOY = xFVEOY


        End While
        Finally
        ' Closes the reader and connection, both on the early exits and after the loop.
        If reader IsNot Nothing Then reader.Close()
        oCn.Close()

        oCn.Dispose()

        oCn = Nothing
        oCmd.Dispose()
        oCmd = Nothing
        End Try


        ' These fields keep the values from the last loop year, so the extra row lands one year
        ' after it.
        xAge = xAge + 1
        xYear = xYear + 1

        xSBMat = Math.Round(xFVEOY)

        Dim strSQL1 = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        strSQL1 = strSQL1 + " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values("

        ' The CSR number and the numeric values are concatenated as text. The 0,0 fill xlaRate and
        ' xlaAmount.
        strSQL1 = strSQL1 & "?,?," & xcsrno & "," & xAge & "," & xYear & "," & xSA & "," & xsaMultiplier & "," & xbonusRate & ","
        strSQL1 = strSQL1 & xBonusAmount & "," & xFABrate & "," & xFABamount & ",0,0," & xaccsa & "," & xTRSA & "," & xCIRsa & ",?," & xModalPremium & "," & xAnnualisedPremium & "," & ZZtaxSaved & "," & ZZAnnualisedPremiumPT & ","
        strSQL1 = strSQL1 & xSV & "," & xLoan & "," & xSBMat & "," & xNaturalRiskCover & "," & xAccidentRiskCover & "," & xPolterm & "," & xPrmTerm & ",?)"


        Dim oCn1 As New OleDb.OleDbConnection(m.strConnXLDB)
        If oCn1.State = ConnectionState.Closed Then
            oCn1.Open()
        End If


        Dim oCmd1 As New OleDb.OleDbCommand(strSQL1, oCn1)
        ' The values are added in the order the four ? placeholders appear: the two PSR numbers,
        ' then mode, then plan code.
        oCmd1.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        oCmd1.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        oCmd1.Parameters.AddWithValue("@xMode", If(XMode, ""))
        oCmd1.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))

        oCmd1.ExecuteNonQuery()

        oCn1.Close()

        oCn1.Dispose()

        oCn1 = Nothing
        oCmd1.Dispose()
        oCmd1 = Nothing
        Exit Sub


    End Sub

End Class
