' Builds a year-by-year cash-flow table for a single-premium plan from one inputtoPresentation
' record, picked by two PSR numbers and a CSR number. GSF_816 reads that record once. For each
' policy year it sets the form's shared x-prefixed fields (age, year, bonus, surrender value,
' loan, survival benefit, tax saved, risk covers) and then calls WriteLineInCashFlowMB. After the
' loop it inserts one more CashFlowSheet row for the year after the term, which holds a maturity
' amount and zeros in most columns.
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GSF_816(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim code As String = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        Dim cn As New OleDbConnection(m.strConnXLDB)

        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cm As New OleDbCommand(code, cn)
        cm.Parameters.AddWithValue("@psrno1", psrno1)
        cm.Parameters.AddWithValue("@psrno2", psrno2)
        cm.Parameters.AddWithValue("@csrno", csrno)
        Dim cr As OleDbDataReader
        cr = cm.ExecuteReader()
        Dim LAratePer1000, xBSP As Double
        Dim Modefactor, pt As Integer
        Dim SVDivident As Double
        ' Only the first matching row is read, and every value below comes from it.
        cr.Read()
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        LAratePer1000 = cr("ProjectedLA")
        xBSP = cr("BaseSinglePremium")

        ' The loop runs once per policy year, with PoltermCtr starting at 1, so a term of 15 gives
        ' 15 rows.
        Do While PoltermCtr < cr("Policyterm")
            PoltermCtr = PoltermCtr + 1
            xPolterm = cr("PolicyTerm")
            xPrmTerm = cr("PremiumTerm")
            xPlanCode = cr("PlanCode")

            xcsrno = cr("CSRNo")
            xpsrno1 = cr("psrno1")
            xpsrno2 = cr("psrno2")
            xSOcount = cr("SettlementOptionNumber")
            ' Age and calendar year move forward with the counter; the year is characters 7 to 10
            ' of DOC, read as a number.
            xAge = cr("EntryAge") + (PoltermCtr - 1)
            xYear = Val(Mid(cr("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = cr("BaseSumAssured")
            xsaMultiplier = 1

            xbonusRate = cr("ProjectedBonusRate")
            ' The bonus builds up over the years: a rate of 40 with SA 100000 gives 12000 in year
            ' 3.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)
            xFABrate = 0
            xFABamount = Math.Round(xSA * FABrate / 1000)

            xlaRate = cr("projectedLA")
            xlaAmount = 0

            xTRSA = cr("TermSumAssured")
            xCIRsa = cr("CIRSumAssured")
            XMode = cr("PremiumMode")
            Modefactor = 0
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                Modefactor = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                Modefactor = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                Modefactor = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                Modefactor = 12
            End If
            ' Accident sum assured applies only up to age 70.
            If xAge <= 70 Then
                xaccsa = cr("AccSumAssured")
            Else
                xaccsa = 0
            End If

            ' Premium is paid only in year 1, as base plus ST single premium.
            If PoltermCtr <= 1 Then
                xAnnualisedPremium = cr("BaseSinglePremium") + cr("STSinglePremium")
                xModalPremium = xAnnualisedPremium
            Else
                xModalPremium = 0
                xAnnualisedPremium = 0
            End If
            pt = PoltermCtr - 1
            SVDivident = 0
            SVDivident = cr("BaseSinglePremium")
            FindSVFactor175(PoltermCtr - 1)
            ' With a base single premium of 100000, year 1 gives SV 70000 and loan 0; later years
            ' give SV 90000 and loan 54000.
            If PoltermCtr < 2 Then
                xSV = Math.Round(xBSP * 70 / 100)
                xLoan = 0
            Else
                xSV = Math.Round(xBSP * 90 / 100)
                xLoan = Math.Round((xBSP * 90 / 100) * 60 / 100)
            End If
            ' A survival benefit of 15% of SA is paid in years 4, 7, 10 and 13, for example 15000
            ' on SA 100000.
            If PoltermCtr = 4 Or PoltermCtr = 7 Or PoltermCtr = 10 Or PoltermCtr = 13 Then
                xSBMat = xSA * 0.15

            Else
                xSBMat = 0
            End If

            Dim Taxsaved As Double
            Taxsaved = m.TaxSlabSaved
            ' The tax rate becomes zero for mode S, for terms under 10, or when SA is less than
            ' ten times the premium. From year 2 the premium is zero, so the tax saved is zero
            ' anyway.
            If Mid(XMode, 1, 1) = "S" Then
                Taxsaved = 0
            ElseIf cr("PolicyTerm") < 10 Then
                Taxsaved = 0
            ElseIf (xSA / xAnnualisedPremium) < 10 Then
                Taxsaved = 0
            End If

            Dim taxxablePremium As Double = 0
            ' The taxable premium is capped at 100000, so a 150000 premium at rate 30 saves 30000.
            If xAnnualisedPremium <= 100000 Then
                taxxablePremium = xAnnualisedPremium
            Else
                taxxablePremium = 100000
            End If
            ZZtaxSaved = Math.Round(taxxablePremium * Taxsaved / 100)

            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved
            ' Risk cover equals SA for five years, then adds SA times the LA rate per 1000: 100000
            ' at rate 50 gives 105000.
            If PoltermCtr <= 5 Then
                xNaturalRiskCover = xSA
                xAccidentRiskCover = xSA
            Else
                xNaturalRiskCover = Math.Round(Val(xSA) + Val(xSA) / 1000 * Val(xlaRate))
                xAccidentRiskCover = Math.Round(Val(xSA) + Val(xSA) / 1000 * Val(xlaRate))
            End If
            WriteLineInCashFlowMB()
        Loop
        cn.Close()
        cn.Dispose()
        cn = Nothing
        cm.Dispose()
        cm = Nothing
        ' The final row describes the year after the last policy year.
        xAge = xAge + 1
        xYear = xYear + 1
        LAratePer1000 = LAratePer1000 / 100

        ' The maturity amount is base single premium plus SA times the LA rate per 1000; for
        ' example 100000 + 100000*50/1000 = 105000.
        xSBMat = Math.Round(Val(xBSP) + Val(xSA) / 1000 * Val(xlaRate))
        Dim code1 As String
        code1 = "insert into CashFlowSheet " & _
            "(xpsr1,xpsr2,xcsrno," & _
            "xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        code1 = code1 & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa," & _
            "xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount," & _
            "xSBMatAmount, xnaturalriskcover, xaccidentriskcover," & _
            "xpolterm, xprmterm, xplancode)" & _
            "values("
        code1 = code1 & "?,?," & xcsrno & "," & _
            xAge & "," & xYear & "," & _
            0 & "," & 0 & "," & 0 & ","
        ' Every column is written as zero except xSBMatAmount, the terms and the key fields; the
        ' mode is stored as the text '0'.
        code1 = code1 & 0 & "," & 0 & "," & 0 & ",0,0," & _
            0 & "," & 0 & "," & 0 & ",'" & _
            0 & "'," & 0 & "," & 0 & ",0,0," & _
            0 & "," & 0 & "," & xSBMat & "," & _
            0 & "," & 0 & "," & xPolterm & "," & _
            xPrmTerm & ",?)"

        Dim cn2 As New OleDbConnection(m.strConnXLDB)
        If cn2.State = ConnectionState.Closed Then cn2.Open()
        Dim cm2 As New OleDbCommand(code1, cn2)
        ' OleDb binds parameters by position, so they must be added in the order of the ? marks:
        ' the two PSR numbers, then the plan code.
        cm2.Parameters.AddWithValue("@xpsr1", xpsrno1)
        cm2.Parameters.AddWithValue("@xpsr2", xpsrno2)
        cm2.Parameters.AddWithValue("@xplancode", xPlanCode)
        cm2.ExecuteNonQuery()
        cn2.Close()
        cn2.Dispose()
        cn2 = Nothing
        cm2.Dispose()
        cm2 = Nothing

    End Sub

End Class
