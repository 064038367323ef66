' Builds a year-by-year cash-flow projection for one policy. It reads the first matching row from
' inputtoPresentation and loops once per policy year, from 1 up to PolicyTerm. Each pass works out
' the age, calendar year, bonus, loyalty addition, premiums for the chosen mode, surrender value,
' loan, survival benefit, risk cover and tax saving. These values go into form-level fields, and
' WriteLineInCashFlowMB is then called to write the year's row. After the loop, one extra maturity
' row, for the year after the last term, is inserted straight into CashFlowSheet with premiums and
' tax set to zero.
Imports System.Data.OleDb
Partial Public Class GeneratePresentation
    Inherits Form


    Private Sub GSF_179(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)  'saves computed values to "cashflowsheet" table after every term
        Dim cmd As OleDbCommand
        Dim ExcelConn As OleDbConnection
        Dim ctr1 As Integer
        Dim Amount As Double
        Dim sql As String
        Dim rs As OleDbDataReader

        ' OleDb binds the ? markers by position, not by name, so the three parameters below must
        ' be added in this order.
        sql = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=?"
        ExcelConn = New OleDbConnection(m.strConnXLDB)
        If ExcelConn.State = ConnectionState.Closed Then ExcelConn.Open()
        cmd = New OleDbCommand(sql, ExcelConn)
        cmd.Parameters.AddWithValue("@psrno1", psrno1)
        cmd.Parameters.AddWithValue("@psrno2", psrno2)
        cmd.Parameters.AddWithValue("@csrno", csrno)

        rs = cmd.ExecuteReader
        ' Only the first matching row is read, and every term's values are taken from it.
        rs.Read()
        ' These are form-level fields, so they are reset here in case a previous call left values
        ' in them.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        Amount = 0

        Do While PoltermCtr < rs("Policyterm")
            PoltermCtr += 1

            xPolterm = rs("PolicyTerm")
            xcsrno = rs("CSRNo")
            xpsrno1 = rs("psrno1")
            xpsrno2 = rs("psrno2")
            xSOcount = rs("SettlementOptionNumber")
            xAge = rs("EntryAge") + (PoltermCtr - 1)
            ' Characters 7 to 10 of DOC are taken as the year, so "15/06/2010" in the third term
            ' gives 2010 + 2 = 2012.
            xYear = Val(Mid(rs("DOC"), 7, 4)) + (PoltermCtr - 1)

            xSA = rs("BaseSumAssured")


            If rs("Plancode") = "88" Then
                xsaMultiplier = 2
            ElseIf rs("Plancode") <> "133" Then
                xsaMultiplier = 1
            Else
                xsaMultiplier = 3
            End If

            xbonusRate = rs("ProjectedBonusRate")
            ' The bonus builds up year on year. With a rate of 40 per thousand, a sum assured of
            ' 100000 and term 5, this is 40 × 100000 × 5 / 1000 = 20000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

            If PoltermCtr >= 15 Then
                FindFABrateMB(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If

            xFABrate = 0
            xFABamount = 0
            xlaRate = rs("ProjectedLA")
            xlaAmount = xSA * xlaRate / 1000

            xTRSA = rs("TermSumAssured")
            xCIRsa = rs("CIRSumAssured")
            XMode = rs("PremiumMode")

            ' Instalments per year come from the first letter of the mode: Y or S gives 1, H gives
            ' 2, Q gives 4, and both monthly modes give 12.
            ctr1 = 0
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                ctr1 = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                ctr1 = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                ctr1 = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                ctr1 = 12
            End If

            ' This runs before xaccsa is refreshed below, so it uses the accident sum assured from
            ' the previous term. For example, 200000 on monthly mode gives 200000 / 1000 / 12 ≈
            ' 16.67 per instalment.
            Amount = xaccsa / 1000 / ctr1

            If xAge <= 70 Then
                xaccsa = rs("AccSumAssured")
            Else
                xaccsa = 0
            End If

            If PoltermCtr > rs("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
            Else
                ' In the first term past age 70, Amount still reflects the last non-zero accident
                ' cover, so that charge is taken off once. In later terms xaccsa is 0, so Amount
                ' is 0 and the premium stays the same.
                If xAge > 70 Then
                    xModalPremium = xModalPremium - Amount
                    xAnnualisedPremium = Math.Round(xModalPremium * ctr1)

                ElseIf Mid(XMode, 1, 1) = "Y" Then

                    xModalPremium = rs("BaseYlyPremium") + rs("AccYlyPremium") + rs("TRYlyPremium") + rs("CIRYlyPremium") + rs("CHLDPWBYlyPremium")
                    xAnnualisedPremiumForMaturity = rs("BaseYlyPremium")
                    xAnnualisedPremium = xModalPremium

                ElseIf Mid(XMode, 1, 1) = "H" Then

                    xModalPremium = rs("BaseHlyPremium") + rs("AccHlyPremium") + rs("TRHlyPremium") + rs("CIRHlyPremium") + rs("CHLDPWBHlyPremium")
                    xAnnualisedPremiumForMaturity = rs("BaseHlyPremium") * 2
                    xAnnualisedPremium = xModalPremium * 2

                ElseIf Mid(XMode, 1, 1) = "Q" Then

                    xModalPremium = rs("BaseQlyPremium") + rs("AccQlyPremium") + rs("TRQlyPremium") + rs("CIRQlyPremium") + rs("CHLDPWBQlyPremium")
                    xAnnualisedPremium = xModalPremium * 4
                    xAnnualisedPremiumForMaturity = rs("BaseQlyPremium") * 4

                ElseIf Mid(XMode, 1, 3) = "Mon" Then

                    xModalPremium = rs("BaseMlyORDPremium") + rs("AccMlyORDPremium") + rs("TRMlyORDPremium") + rs("CIRMlyORDPremium") + rs("CHLDPWBMlyORDPremium")
                    xAnnualisedPremium = xModalPremium * 12
                    xAnnualisedPremiumForMaturity = rs("BaseMlyORDPremium") * 12

                ElseIf Mid(XMode, 1, 5) = "M-ECS" Then

                    xModalPremium = rs("BaseMlyECSPremium") + rs("AccMlyECSPremium") + rs("TRMlyECSPremium") + rs("CIRMlyECSPremium") + rs("CHLDPWBMlyECSPremium")
                    xAnnualisedPremium = xModalPremium * 12
                    xAnnualisedPremiumForMaturity = rs("BaseMlyECSPremium") * 12

                End If
            End If
            FindSVFactorEND(PoltermCtr - 1, rs("Policyterm"))
            ' svfactor is read below, so FindSVFactorEND must run first. The base is the completed
            ' years times the annual base premium.
            xSV = (PoltermCtr - 1) * xAnnualisedPremiumForMaturity

            ' For every term length, the amounts taken off equal the survival benefits already
            ' paid, which are set further below. For a 16-year term with a sum assured of 100000,
            ' 15000 comes off in years 5–8, 30000 in years 9–12 and 45000 after that.
            If xPolterm = 12 Then
                If ((PoltermCtr > 4) And (PoltermCtr <= 8)) Then
                    xSV = xSV - (xSA * 0.15)
                ElseIf ((PoltermCtr > 8) And (PoltermCtr <= 12)) Then
                    xSV = xSV - (xSA * 0.3)
                ElseIf PoltermCtr < 4 Then
                    xSV = 0
                End If
            End If

            If xPolterm = 16 Then
                If ((PoltermCtr > 4) And (PoltermCtr <= 8)) Then
                    xSV = xSV - (xSA * 0.15)
                ElseIf ((PoltermCtr > 8) And (PoltermCtr <= 12)) Then
                    xSV = xSV - (xSA * 0.3)
                ElseIf ((PoltermCtr > 12)) Then
                    xSV = xSV - (xSA * 0.45)
                ElseIf PoltermCtr < 4 Then
                    xSV = 0
                End If
            End If

            If xPolterm = 20 Then
                If ((PoltermCtr > 4) And (PoltermCtr <= 8)) Then
                    xSV = xSV - (xSA * 0.1)
                ElseIf ((PoltermCtr > 8) And (PoltermCtr <= 12)) Then
                    xSV = xSV - (xSA * 0.2)
                ElseIf ((PoltermCtr > 12) And (PoltermCtr <= 16)) Then
                    xSV = xSV - (xSA * 0.3)
                ElseIf ((PoltermCtr > 16)) Then
                    xSV = xSV - (xSA * 0.4)
                ElseIf PoltermCtr < 4 Then
                    xSV = 0
                End If
            End If

            ' Example for term 16, year 10, an annual base premium of 10000 and a sum assured of
            ' 100000: 9 × 10000 − 30000 = 60000, which is then scaled by svfactor percent.
            xSV = Math.Round(xSV * svfactor / 100)
            xLoan = xSV * 0.9
            ' The loan is 90% of the surrender value, rounded down to a multiple of 250. An SV of
            ' 61000 gives 54900 and then 54750.
            xLoan = xLoan - (xLoan Mod 250)

            If xSV < 0 Then xSV = 0
            If xLoan < 0 Then xLoan = 0

            ' No surrender value or loan is shown for the first three years, whatever the steps
            ' above produced.
            If PoltermCtr < 4 Then
                xSV = 0
                xLoan = 0
            End If

            ' Survival benefits fall every fourth year from year 5. They are 15% of the sum
            ' assured for 12- and 16-year terms and 10% for 20-year terms.
            If rs("PolicyTerm") = 12 Then
                If Not ((PoltermCtr = 5) Or (PoltermCtr = 9)) Then
                    xSBMat = 0
                Else
                    xSBMat = xSA * 0.15
                End If
            End If

            If rs("PolicyTerm") = 16 Then
                If Not ((PoltermCtr = 5) Or (PoltermCtr = 9) Or (PoltermCtr = 13)) Then
                    xSBMat = 0
                Else
                    xSBMat = xSA * 0.15
                End If
            End If

            If rs("PolicyTerm") = 20 Then
                If Not ((PoltermCtr = 5) Or (PoltermCtr = 9) Or (PoltermCtr = 13) Or (PoltermCtr = 17)) Then
                    xSBMat = 0
                Else
                    xSBMat = xSA * 0.1
                End If
            End If

            ' The multiplier comes from the plan code: 3 for plan 133, 2 for plan 88, and 1 for
            ' all others.
            xNaturalRiskCover = xSA * xsaMultiplier
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            Dim xtaxrate As Double
            xtaxrate = m.TaxSlabSaved

            ' The tax rate drops to zero for mode S, for terms under 10 years, or when the sum
            ' assured is less than 10 times the annual premium.
            If Mid(XMode, 1, 1) = "S" Then
                xtaxrate = 0
            ElseIf rs("PolicyTerm") < 10 Then
                xtaxrate = 0
            ElseIf xSA / xAnnualisedPremium < 10 Then
                xtaxrate = 0
            End If

            Dim basicPremiumForTaxSaving As Double = 0
            ' Tax saving is worked out on at most 100000 of premium. An annual premium of 120000
            ' at a 30% slab gives 30000 saved.
            basicPremiumForTaxSaving = (If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000))

            ZZtaxSaved = Math.Round(basicPremiumForTaxSaving * xtaxrate / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            xPlanCode = rs("plancode")
            xPolterm = rs("PolicyTerm")
            xPrmTerm = rs("PremiumTerm")

            ' No arguments are passed, so every value for this year's row must already be in the
            ' fields before the call.
            WriteLineInCashFlowMB()

        Loop

        ExcelConn.Close()
        ExcelConn.Dispose()
        ExcelConn = Nothing
        cmd.Dispose()
        cmd = Nothing

        ' The final row is dated one year after the last term.
        xAge = xAge + 1
        xYear = xYear + 1

        ' Maturity is the total base premiums plus the loyalty addition, minus the survival
        ' benefits already paid. Term 16 with a base of 10000, a loyalty addition of 20000 and a
        ' sum assured of 100000 gives 160000 + 20000 − 45000 = 135000.
        If xPolterm = 12 Then
            xSBMat = (xAnnualisedPremiumForMaturity * xPolterm) + xlaAmount - (xSA * 0.3)
        ElseIf xPolterm = 16 Then
            xSBMat = (xAnnualisedPremiumForMaturity * xPolterm) + xlaAmount - (xSA * 0.45)
        ElseIf xPolterm = 20 Then
            xSBMat = (xAnnualisedPremiumForMaturity * xPolterm) + xlaAmount - (xSA * 0.4)
        End If

        xModalPremium = 0
        xAnnualisedPremium = 0

        ZZtaxSaved = 0
        ZZAnnualisedPremiumPT = 0

        ' Numbers are written into the SQL text directly, and only the two psr numbers, the mode
        ' and the plan code go through ? markers. Those four parameters must be added in the order
        ' their markers appear.
        sql = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        sql = sql & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium,xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values("
        sql = sql & "?,?," & xcsrno & "," & xAge & "," & (xYear) & "," & xSA & "," & xmult & "," & xbonusRate & ","
        ' The maturity row writes zero for surrender value, loan and both risk covers.
        sql = sql & xBonusAmount & "," & xFABrate & "," & xFABamount & "," & xlaRate & "," & xlaAmount & "," & xaccsa & "," & xTRSA & "," & xCIRsa & ",?," & xModalPremium & "," & xAnnualisedPremium & "," & ZZtaxSaved & "," & ZZAnnualisedPremiumPT & ",0,0," & xSBMat & ",0,0," & xPolterm & "," & xPrmTerm & ",?)"

        ExcelConn = New OleDbConnection(m.strConnXLDB)
        If ExcelConn.State = ConnectionState.Closed Then ExcelConn.Open()

        cmd = New OleDbCommand(sql, ExcelConn)
        cmd.Parameters.AddWithValue("@xpsr1", xpsrno1)
        cmd.Parameters.AddWithValue("@xpsr2", xpsrno2)
        cmd.Parameters.AddWithValue("@xMode", XMode)
        cmd.Parameters.AddWithValue("@xplancode", xPlanCode)
        cmd.ExecuteNonQuery()
        ExcelConn.Close()
        ExcelConn.Dispose()
        ExcelConn = Nothing
        cmd.Dispose()
        cmd = Nothing

    End Sub

End Class
