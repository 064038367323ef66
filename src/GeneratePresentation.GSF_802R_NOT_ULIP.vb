' Projects a policy's fund year by year from one inputtoPresentation row, matched on psrno1,
' psrno2 and csrno. Each policy year derives the annualised premium, subtracts allocation,
' mortality, accident-benefit, critical-illness and admin charges, grows the remainder and takes
' the fund management charge. The results sit in shared form fields that
' WriteLineInCashFlowENDNONULIP802 reads. Each year's closing fund becomes the next year's opening
' fund through xFVBOY. After the loop, one final maturity row is inserted into CashFlowSheet.
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form


    Private Sub GSF_802R_NOT_ULIP(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)

        Dim sSQL0 As String = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim conXL0 As New OleDb.OleDbConnection(m.strConnXLDB)
        If conXL0.State = ConnectionState.Closed Then conXL0.Open()
        Dim cmdXL0 As New OleDb.OleDbCommand(sSQL0, conXL0)
        cmdXL0.Parameters.AddWithValue("?", If(psrno1, ""))
        cmdXL0.Parameters.AddWithValue("?", If(psrno2, ""))
        cmdXL0.Parameters.AddWithValue("?", csrno)
        Dim drXL0 As OleDbDataReader
        drXL0 = cmdXL0.ExecuteReader
        ' Only the first matching row is read, and every policy year reuses it.
        drXL0.Read()
        ' Resetting xFVBOY to zero makes year one start with no existing fund.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0 : FABrate = 0
        xFVBOY = 0

        xPlanCode = drXL0("plancode")
        xPolterm = drXL0("PolicyTerm")
        xPrmTerm = drXL0("PremiumTerm")
        xSOcount = drXL0("SettlementOptionNumber")
        ' PoltermCtr runs from 1 to PolicyTerm, so it gives one pass per policy year.
        While PoltermCtr < drXL0("Policyterm")
            PoltermCtr = PoltermCtr + 1

            xcsrno = drXL0("CSRNo")
            xpsrno1 = drXL0("psrno1")
            xpsrno2 = drXL0("psrno2")

            XMode = Mid(drXL0("premiummode"), 1, 1)

            xAge = drXL0("EntryAge") + (PoltermCtr - 1)
            ' Characters 7 to 10 of DOC are taken as the start year, so "15/04/2020" in year 3
            ' gives 2022.
            xYear = Val(Mid(drXL0("DOC"), 7, 4)) + (PoltermCtr - 1)

            ' In the chain below, a yearly premium is used as it is, half-yearly is doubled,
            ' quarterly is times four and M-ECS is times twelve. Any other mode shows a message
            ' and keeps the previous annualised premium.
            xSA = drXL0("BaseSumAssured")

            'reply of l in excel file
            If Mid(drXL0("PremiumMode"), 1, 1) = "Y" Then xAnnualisedPremium = drXL0("BaseYlyPremium") Else _
            If Mid(drXL0("Premiummode"), 1, 1) = "H" Then xAnnualisedPremium = drXL0("BaseHlyPremium") * (2) Else _
            If Mid(drXL0("Premiummode"), 1, 1) = "Q" Then xAnnualisedPremium = drXL0("BaseQlyPremium") * (4) Else _
            If Not Mid(drXL0("Premiummode"), 1, 5) = "M-ECS" Then MsgBox("Mode wrong in InputtoPresentation") Else xAnnualisedPremium = drXL0("BaseMlyECSPremium") * (12)


            ' The bonus and FAB rates and amounts stay zero in every year, so the rows carry no
            ' bonus.
            xbonusRate = 0 'this is SB rate
            xBonusAmount = 0
            FABrate = 0
            xFABrate = FABrate

            xFABamount = 0
            xCIRbenSA = drXL0("CIRSumAssured")
            xFundGrowthRate = drXL0("ProjectedLA")
            xTRSA = 0
            xCIRsa = drXL0("CIRSumAssured")
            xaccsa = drXL0("AccSumAssured")
            xSV = 0
            xLoan = 0
            xSBMat = 0


            ' Allocation is 7.5% in year 1, 5% in years 2 to 5 and 3% afterwards, so a premium of
            ' 20000 gives 1500 in year 1.
            If PoltermCtr = 1 Then xAllocationCharge = xAnnualisedPremium * 7.5 / 100 Else _
            If PoltermCtr = 2 Then xAllocationCharge = xAnnualisedPremium * 5 / 100 Else _
            If PoltermCtr = 3 Then xAllocationCharge = xAnnualisedPremium * 5 / 100 Else _
            If PoltermCtr = 4 Then xAllocationCharge = xAnnualisedPremium * 5 / 100 Else _
            If Not PoltermCtr = 5 Then xAllocationCharge = xAnnualisedPremium * 3 / 100 Else _
            xAllocationCharge = xAnnualisedPremium * 5 / 100

            xAllocationCharge = System.Math.Round(xAllocationCharge + 0)


            ' calmortcharge sets MC per thousand for this age. The charge is on the sum assured
            ' minus the opening fund, floored at zero, then raised by 1.14 and rounded. For
            ' example, (500000-100000)*2/1000 = 800, which becomes 912.
            calmortcharge(xAge)
            xmortalityRate = MC

            xMortalitySA = xSA - xFVBOY
            If xMortalitySA < 0 Then xMortalitySA = 0

            xMortalityCharge = (xSA - xFVBOY) * MC / 1000
            If xMortalityCharge < 0 Then xMortalityCharge = 0
            xMortalityCharge = System.Math.Round(xMortalityCharge * 1.14)

            xABchargeRate = 0.5
            ' 0.5 per thousand of accident sum assured, so 100000 gives 50 and then 57.
            xABcharge = xaccsa * 0.5 / 1000
            xABcharge = System.Math.Round(xABcharge * 1.14)

            calCIcharge(xAge)

            xCIcharge = xCIRsa * CIC / 1000 'can use CIRSA or CIRbenSA also
            xCIcharge = System.Math.Round(xCIcharge * 1.14)
            ' The critical-illness charge is dropped for ages above 59.
            If xAge > 59 Then
                xCIcharge = 0
                CIC = 0
            End If

            ' Admin starts at 360 and grows 3% a year. Year 3 gives 381.92, then 435 after the
            ' 1.14 uplift.
            If Not PoltermCtr = 1 Then xPolAdminCh = 360 * 1.03 ^ (PoltermCtr - 1) Else xPolAdminCh = 360
            xPolAdminCh = System.Math.Round(xPolAdminCh * 1.14)

            xChargesExceptFMC = xAllocationCharge + xMortalityCharge + xABcharge + xCIcharge + xPolAdminCh

            xFundValueBeforeCharge = xAnnualisedPremium + xFVBOY
            ' Charges come out before growth. For example, 100000 invested at a ProjectedLA of 8
            ' grows to 108000.
            xInvestibleFund = xAnnualisedPremium + xFVBOY - xChargesExceptFMC
            xFundAfterGrowth = Math.Round(xInvestibleFund * (1 + xFundGrowthRate / 100))

            xFundType = drXL0("ulipfundtype")
            ' The first two letters of the fund type choose the FMC rate. An unknown type exits
            ' before the maturity row, but the years already written remain.
            If UCase(Mid(xFundType, 1, 2)) = "GR" Then
                xfmcrate = 0.8
            ElseIf UCase(Mid(xFundType, 1, 2)) = "BO" Then
                xfmcrate = 0.5
            ElseIf UCase(Mid(xFundType, 1, 2)) = "SE" Then
                xfmcrate = 0.6
            Else
                If Not UCase(Mid(xFundType, 1, 2)) = "BA" Then MsgBox("Fund Type Wrong", MsgBoxStyle.Information, m.strCompany) : Exit Sub
                xfmcrate = 0.7
            End If

            ' For example, 108000 at 0.8% is 864, which becomes 985 after the uplift and leaves a
            ' closing fund of 107015.
            xFMC = xFundAfterGrowth * xfmcrate / 100
            xFMC = System.Math.Round(xFMC * 1.14)

            xFVEOY = System.Math.Round(xFundAfterGrowth - xFMC)

            xNaturalRiskCover = System.Math.Round(xSA)
            xAccidentRiskCover = xNaturalRiskCover + xaccsa

            ' No tax saving applies for a mode starting with S, a term under 10 years, or a sum
            ' assured under ten times the premium. Otherwise the saving is the slab percent of the
            ' premium, capped at 100000.
            Dim TaxSlab As Double = m.TaxSlabSaved
            If Mid(XMode, 1, 1) = "S" Then
                TaxSlab = 0
            ElseIf drXL0("PolicyTerm") < 10 Then
                TaxSlab = 0
            ElseIf xSA / xAnnualisedPremium < 10 Then ' prem higher than 10% SA, is not eligible for tax advntage.
                TaxSlab = 0
            End If
            Dim tempTaxable As Double = 0

            tempTaxable = If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000) ' old rule, prem < 1 lakh eligible for tax

            ZZtaxSaved = Math.Round((tempTaxable * TaxSlab) / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            ' This reads the shared fields, so every figure for the year must be set above this
            ' call.
            WriteLineInCashFlowENDNONULIP802()

            xSV = xFVEOY
            xFVBOY = xFVEOY

        End While

        conXL0.Close() : conXL0.Dispose()
        conXL0 = Nothing : cmdXL0.Dispose()
        cmdXL0 = Nothing

        ' The maturity row is dated one year after the last policy year and carries the final
        ' closing fund.
        xAge = xAge + 1
        xYear = xYear + 1

        xSBMat = System.Math.Round(xFVEOY)

        ' Only the two psr keys, the mode and the plan code are parameters, filled in placeholder
        ' order. The numbers are concatenated into the text, and the la columns are fixed at 0.
        Dim SQLcash As String = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate," & _
                                    " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, " & _
                                    "xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values(" & _
                                    "?,?," & xcsrno & "," & xAge & "," & xYear & "," & xSA & "," & xsaMultiplier & "," & xbonusRate & "," & _
                                    xBonusAmount & "," & xFABrate & "," & xFABamount & ",0,0," & xaccsa & "," & xTRSA & "," & xCIRsa & ",?," & xModalPremium & "," & xAnnualisedPremium & "," & ZZtaxSaved & "," & _
                                    ZZAnnualisedPremiumPT & "," & xSV & "," & xLoan & "," & xSBMat & "," & xNaturalRiskCover & "," & xAccidentRiskCover & "," & _
                                    xPolterm & "," & xPrmTerm & ",?)"

        Dim conXL2 As New OleDb.OleDbConnection(m.strConnXLDB)
        If conXL2.State = ConnectionState.Closed Then conXL2.Open()
        Dim cmdXL2 As New OleDb.OleDbCommand(SQLcash, conXL2)
        cmdXL2.Parameters.AddWithValue("?", If(xpsrno1, ""))
        cmdXL2.Parameters.AddWithValue("?", If(xpsrno2, ""))
        cmdXL2.Parameters.AddWithValue("?", If(XMode, ""))
        cmdXL2.Parameters.AddWithValue("?", If(xPlanCode, ""))
        cmdXL2.ExecuteNonQuery()
        conXL2.Close() : conXL2.Dispose()
        conXL2 = Nothing : cmdXL2.Dispose()
        cmdXL2 = Nothing
    End Sub

End Class
