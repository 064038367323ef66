' Projects a policy year by year for one proposal and writes a closing maturity row to the
' CashFlowSheet table. It reads the first inputtoPresentation row matching the three keys, then
' runs once per policy year. Each pass fills form-level fields (age, year, premiums, surrender
' value, loan, tax saved, risk covers), calling the rate and value helpers and then
' WriteLineInCashFlowEND. Those fields are reset before the loop because the helpers and later
' code share them. After the loop, one more row is inserted for the year after the term, carrying
' only the rounded m.plan165mat value as its maturity amount.
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_ENDOW165(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim xplan165 As Integer
        Dim cmbInsert As OleDbCommand
        Dim ConICF As OleDbConnection
        Dim xyRet As OleDbDataReader
        Dim xTableName As String
        xTableName = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim xStr As String

        ConICF = New OleDbConnection(m.strConnXLDB)
        If ConICF.State = ConnectionState.Closed Then
            ConICF.Open()
        End If
        cmbInsert = New OleDbCommand(xTableName, ConICF)
        ' OleDb binds "?" placeholders by position, so these three parameters must stay in the
        ' order PSRNO1, psrno2, csrno.
        cmbInsert.Parameters.AddWithValue("?", If(psrno1, ""))
        cmbInsert.Parameters.AddWithValue("?", If(psrno2, ""))
        cmbInsert.Parameters.AddWithValue("?", csrno)

        xyRet = cmbInsert.ExecuteReader()

        ' Only the first matching row is read; every column used below comes from it.
        xyRet.Read()
        Dim xyCount As Integer
        Dim xyBonusRate As Double
        Dim xyFABrate As Double
        Dim xyFABvalue As Double
        Dim xyAgentCom As Double
        Dim xySBMat As Double
        Dim xBasicPremium As Double
        Dim xRefundTopup As Double
        Dim xyTopup As Double
        Dim xTaxslabsaved As Double
        Dim xPrem12percSA As Double
        xyCount = 0
        xyBonusRate = 0
        xyFABrate = 0
        xyFABvalue = 0
        xyAgentCom = 0
        xySBMat = 0
        xBasicPremium = 0
        xRefundTopup = 0
        xaccsa = 0
        xSA = 0
        xTRSA = 0
        PLAN165svmatVALUE = 0
        xNaturalRiskCover = 0
        ZZAnnualisedPremiumPT = 0
        xAnnualisedPremium = 0
        ZZtaxSaved = 0
        xlaRate = 0
        xLoan = 0
        ' xyCount runs from 1 to Policyterm, one pass per policy year.
        Do While xyCount < xyRet("Policyterm")
            xyCount = xyCount + 1
            xcsrno = xyRet("CSRNo")
            xpsrno1 = xyRet("psrno1")
            xpsrno2 = xyRet("psrno2")
            xSOcount = xyRet("SettlementOptionNumber")
            ' Age in year n is EntryAge + n - 1; entry age 30 gives 32 in year 3.
            xAge = xyRet("EntryAge") + (xyCount - 1)
            ' Takes the four characters from position 7 of DOC as the start year, e.g. 2010 from
            ' "15/06/2010", then adds the elapsed years.
            xYear = Math.Round(Val(Mid(xyRet("DOC"), 7, 4)) + (xyCount - 1))
            xSA = xyRet("BaseSumAssured")
            xsaMultiplier = 1
            xyBonusRate = 0.0
            ' The bonus rate is zero, so xBonusAmount is always 0.
            xBonusAmount = Math.Round(xyBonusRate * xSA * xyCount / 1000)
            If xyCount >= 15 Then
                FindFABrate(xyCount, xSA)
            Else
                xyFABrate = 0
            End If
            ' xyFABvalue is local and reset here, so xFABamount is 0 whatever FindFABrate
            ' computed.
            xyFABvalue = 0
            xyFABrate = xyFABvalue
            xFABamount = Math.Round(xSA * xyFABvalue / 1000)
            xlaRate = xyRet("ProjectedLA")
            xlaAmount = 0
            xTRSA = xyRet("TermSumAssured")
            xCIRsa = xyRet("CIRSumAssured")
            XMode = xyRet("PremiumMode")

            Dim xyBook As Integer = 0
            ' xyBook is the number of installments per year; a mode starting with a letter not
            ' listed here leaves it 0.
            If (Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S") Then
                xyBook = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                xyBook = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                xyBook = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                xyBook = 12
            End If
            ' xaccsa still holds last year's value here (0 in year 1), so the top-up uses the
            ' previous year's accident cover; 100000 monthly gives 100000/1000/12 ≈ 8.33.
            xyTopup = xaccsa / 1000 / xyBook
            ' Accident cover stops after age 70.
            If xAge <= 70 Then
                xaccsa = xyRet("AccSumAssured")
            Else
                xaccsa = 0
            End If

            If xyCount > xyRet("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else
                ' Past 70, last year's modal premium is reduced by the accident top-up, and the
                ' annual figure is rebuilt from it.
                If xAge > 70 Then
                    xModalPremium = xModalPremium - xyTopup
                    xAnnualisedPremium = Math.Round(xModalPremium * xyBook)
                Else
                    ' Mode "S" matches none of these branches, so the premium fields keep their
                    ' earlier values; only yearly mode includes STYlyPremium.
                    If Mid(XMode, 1, 1) = "Y" Then
                        xModalPremium = xyRet("BaseYlyPremium") + xyRet("AccYlyPremium") + xyRet("TRYlyPremium") + xyRet("CIRYlyPremium") + xyRet("cirPWBYlyPremium") + xyRet("STYlyPremium")
                        xAnnualisedPremium = xModalPremium
                        xBasicPremium = xyRet("BaseYlyPremium")
                    ElseIf Mid(XMode, 1, 1) = "H" Then
                        xModalPremium = xyRet("BaseHlyPremium") + xyRet("AccHlyPremium") + xyRet("TRHlyPremium") + xyRet("CIRHlyPremium") + xyRet("cirPWBHlyPremium")
                        xAnnualisedPremium = xModalPremium * 2
                        xBasicPremium = xyRet("BaseHlyPremium") * 2
                    ElseIf Mid(XMode, 1, 1) = "Q" Then
                        xModalPremium = xyRet("BaseQlyPremium") + xyRet("AccQlyPremium") + xyRet("TRQlyPremium") + xyRet("CIRQlyPremium") + xyRet("cirPWBQlyPremium")
                        xAnnualisedPremium = xModalPremium * 4
                        xBasicPremium = xyRet("BaseQlyPremium") * 4
                    ElseIf Mid(XMode, 1, 3) = "Mon" Then
                        xModalPremium = xyRet("BaseMlyORDPremium") + xyRet("AccMlyORDPremium") + xyRet("TRMlyORDPremium") + xyRet("CIRMlyORDPremium") + xyRet("cirPWBMlyORDPremium")
                        xAnnualisedPremium = xModalPremium * 12
                        xBasicPremium = xyRet("BaseMlyORDPremium") * 12
                    ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                        xModalPremium = xyRet("BaseMlyECSPremium") + xyRet("AccMlyECSPremium") + xyRet("TRMlyECSPremium") + xyRet("CIRMlyECSPremium") + xyRet("cirPWBMlyECSPremium")
                        xAnnualisedPremium = xModalPremium * 12
                        xBasicPremium = xyRet("BaseMlyECSPremium") * 12
                    End If
                End If
            End If
            CalculateGuaranteedMatAmount(xyRet("EntryAge"), xyCount)
            ' This call must come before PLAN165svmatVALUE is read below.
            CalculateSVcumMatVal165(xSA, xlaRate, xyRet("EntryAge"), xAge, xyCount, xBasicPremium, xyRet("BaseMlyECSPremium"))


            ' Premiums paid before this year are added to the death cover; 20000 a year in year 5
            ' adds 80000.
            xyAgentCom = xBasicPremium * (xyCount - 1)
            xNaturalRiskCover = xSA + xTRSA + xyAgentCom
            xAccidentRiskCover = xaccsa + xNaturalRiskCover
            xSV = PLAN165svmatVALUE
            ' Surrender value scale: years 2–3 at 80%, year 4 at 90%, year 5 on in full; year 1 is
            ' zeroed later.
            If xyCount > 1 And xyCount < 4 Then
                xSV = Math.Round(xSV * 0.8)
            ElseIf xyCount = 4 Then
                xSV = Math.Round(xSV * 0.9)
            ElseIf xyCount > 4 Then
                xSV = xSV * 1
            End If
            xRefundTopup = xSV
            ' The death cover is never less than the surrender value.
            If xRefundTopup > xNaturalRiskCover Then
                xNaturalRiskCover = xRefundTopup
                xAccidentRiskCover = xaccsa + xNaturalRiskCover
            End If
            ' The loan is 90% of the surrender value, rounded down to a multiple of 250; 10300
            ' gives 9270, then 9250.
            xLoan = xSV * 0.9
            xLoan = xLoan - (xLoan Mod 250)
            ' Both are zeroed only after the cover floor, so the early-year cover still uses the
            ' scaled value.
            If xyCount < 4 Then xSV = 0
            If xyCount < 4 Then xLoan = 0

            xTaxslabsaved = m.TaxSlabSaved
            ' No tax benefit for mode "S", for a policy term under 10, or when the sum assured is
            ' under ten times the annual premium.
            If (Mid(XMode, 1, 1) = "S") Then
                xTaxslabsaved = 0
            ElseIf xyRet("PolicyTerm") < 10 Then
                xTaxslabsaved = 0
            ElseIf xSA / xAnnualisedPremium < 10 Then
                xTaxslabsaved = 0
            End If
            xPrem12percSA = 0
            If xAnnualisedPremium <= 100000.0 Then xPrem12percSA = xAnnualisedPremium Else xPrem12percSA = 100000.0

            ' Premium counted for tax is capped at 100000; 120000 at a 30 percent slab saves
            ' 30000.
            ZZtaxSaved = Math.Round(xPrem12percSA * xTaxslabsaved / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved
            xPlanCode = xyRet("plancode")
            xPolterm = xyRet("PolicyTerm")
            xPrmTerm = xyRet("PremiumTerm")
            xySBMat = xSV
            ' All per-year fields are set before this call.
            WriteLineInCashFlowEND()
        Loop
        ConICF.Close()
        ConICF.Dispose()
        ConICF = Nothing
        cmbInsert.Dispose()
        cmbInsert = Nothing
        ' The maturity amount carried forward is the final year's surrender value.
        xSBMat = xySBMat
        xplan165 = m.plan165mat
        ' The closing row is dated one year past the last projected year.
        xAge = xAge + 1
        xYear = xYear + 1
        ' In the closing row, xSBMatAmount gets Math.Round(xplan165) and every other value column
        ' gets 0, with the mode stored as '0'.
        xStr = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        xStr = xStr & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT ,xSVamount, xLoanamount,xSBMatAmount, xnaturalriskcover, xaccidentriskcover,xpolterm, xprmterm, xplancode)values("
        xStr = xStr & "?,?," & xcsrno & "," & xAge _
        & "," & xYear & "," & 0 & "," & 0 & "," & 0 & ","
        xStr = xStr & 0 & "," & 0 & "," & 0 & ",0,0," & 0 & "," & 0 & "," _
        & 0 & ",'" & 0 & "'," & 0 & "," & 0 & ",0,0," _
        & 0 & "," & 0 & "," & Math.Round(xplan165) & "," _
        & 0 & "," & 0 & "," & xPolterm & "," & xPrmTerm & ",?)"
        Dim ConInsert As OleDbConnection
        Dim cmdInsert As OleDbCommand
        ConInsert = New OleDbConnection(m.strConnXLDB)
        If ConInsert.State = ConnectionState.Closed Then
            ConInsert.Open()
        End If
        cmdInsert = New OleDbCommand(xStr, ConInsert)
        ' These three must match the three "?" placeholders in order: psr1, psr2, then plancode.
        cmdInsert.Parameters.AddWithValue("?", If(xpsrno1, ""))
        cmdInsert.Parameters.AddWithValue("?", If(xpsrno2, ""))
        cmdInsert.Parameters.AddWithValue("?", If(xPlanCode, ""))
        cmdInsert.ExecuteNonQuery()

        ConInsert.Close()
        ConInsert.Dispose()
        ConInsert = Nothing
        cmdInsert.Dispose()
        cmdInsert = Nothing
    End Sub

End Class
