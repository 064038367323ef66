' Builds a year-by-year cash-flow projection for one single-premium case, read from the first
' inputtoPresentation row that matches the two PSR numbers and the CSR number. The first phase
' runs once per policy year. Each pass sets class-level fields for that year, then calls
' WriteLineInCashFlowEND; FindFABrate and FindSVFactorEND feed it rates. The second phase inserts
' pension-phase rows straight into CashFlowSheet, from the year after the term up to age 100. Both
' phases share the x-prefixed fields, so the pension rows continue from the last policy year's age
' and year.
Imports System.Data.OleDb


Partial Public Class GeneratePresentation
    Inherits Form

    Private Sub GSF_812_S(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim strSQL As String
        Dim con As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim rdr As OleDb.OleDbDataReader
        Dim PPP As Double
        Dim PM As String
        Dim PA As Double
        Dim PT As String
        Dim Pct As Integer

        Dim PMCtrl As Boolean = False
        Dim Fct2 As Boolean = False
        Dim PeriodMatched As Boolean = False

        ' OleDb parameters are positional, so the three AddWithValue calls must stay in the same
        ' order as the placeholders. A null PSR number is sent as an empty string.
        strSQL = "select * from inputtoPresentation " & _
                 "where PSRNO1=?" & _
                 " and psrno2=?" & _
                 " and csrno=?"
        con = New OleDb.OleDbConnection(m.strConnXLDB)
        If con.State = 0 Then con.Open()
        cmd = New OleDb.OleDbCommand(strSQL, con)
        cmd.Parameters.AddWithValue("?", If(psrno1, ""))
        cmd.Parameters.AddWithValue("?", If(psrno2, ""))
        cmd.Parameters.AddWithValue("?", csrno)
        rdr = cmd.ExecuteReader
        ' A matching row must exist, because the Read result is not checked and the Item reads
        ' below need a current row. Only the first matching row is used.
        rdr.Read()

        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        xPlanCode = rdr.Item("plancode")
        xPolterm = rdr.Item("PolicyTerm")
        xPrmTerm = rdr.Item("PremiumTerm")
        xSOcount = rdr.Item("SettlementOptionNumber")

        ' Runs once for each policy year, with PoltermCtr going from 1 to PolicyTerm. For example,
        ' a term of 10 gives ten calls to WriteLineInCashFlowEND.
        Do While PoltermCtr < rdr.Item("Policyterm")
            'GET FABIncludedBit
            IfFABincluded = rdr.Item("FABincludedBIT")
            PoltermCtr = PoltermCtr + 1
            xcsrno = rdr.Item("CSRNo")
            xpsrno1 = rdr.Item("psrno1")
            xpsrno2 = rdr.Item("psrno2")

            ' Age and calendar year move forward one per policy year. The start year is characters
            ' 7 to 10 of DOC, read as a number.
            xAge = rdr.Item("EntryAge") + (PoltermCtr - 1)
            xYear = Math.Round(Val(Mid(rdr.Item("DOC"), 7, 4)) + (PoltermCtr - 1))

            xSA = rdr.Item("BaseSumAssured")
            xsaMultiplier = 1
            xbonusRate = rdr.Item("ProjectedBonusRate")
            ' Bonus builds up in a straight line. For example, a rate of 50 on a sum assured of
            ' 100000 in year 3 gives 50*100000*3/1000 = 15000.
            xBonusAmount = Math.Round(xbonusRate * xSA * PoltermCtr / 1000)

            If PoltermCtr >= 15 Then
                Call FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If

            If IfFABincluded = "N" Then
                FABrate = 0
            End If
            ' The amount uses FABrate, not the 0 set in the Else branch. So below year 15 the
            ' result depends on FABrate, which was reset to 0 before the loop, and an "N" flag
            ' forces it to 0.
            xFABrate = FABrate

            xFABamount = Math.Round(xSA * FABrate / 1000)
            xlaRate = 0
            xlaAmount = 0
            xTRSA = 0
            xCIRsa = 0

            XMode = rdr.Item("PremiumMode")
            Dim xsubtableChoice As Integer
            xsubtableChoice = 0
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                xsubtableChoice = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                xsubtableChoice = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                xsubtableChoice = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                xsubtableChoice = 12
            End If
            xaccsa = 0

            Dim xaccsa1000 As Double
            xaccsa1000 = (xaccsa / (1000)) / xsubtableChoice

            ' Single premium: the whole premium is counted only in the first policy year, and
            ' every later year carries zero premium.
            If PoltermCtr <= 1 Then
                xModalPremium = rdr.Item("BaseSinglePremium")
                xAnnualisedPremium = xModalPremium
            Else
                xModalPremium = 0
                xAnnualisedPremium = 0
            End If

            Dim xBonustest As Double
            xBonustest = 0
            ' Surrender value from year 2 onward is the bonus earned up to the previous year,
            ' scaled by svfactor as a percent, plus 90% of the sum assured. For example, year 3
            ' with rate 50, sum assured 100000 and svfactor 30 gives 10000*30/100 + 90000 = 93000.
            If PoltermCtr <> 1 Then
                xBonustest = xbonusRate * xSA * (PoltermCtr - 1) / 1000
                Call FindSVFactorEND(PoltermCtr - 1, rdr.Item("PolicyTerm"))
                xSV = Math.Round(xBonustest * svfactor / 100)
                xSV = xSV + (xSA * 0.9)
            Else
                xSV = 0
                xLoan = 0
            End If
            xLoan = 0
            xNaturalRiskCover = xSA * xsaMultiplier + xBonusAmount + xFABamount
            xAccidentRiskCover = xaccsa + xNaturalRiskCover

            Dim Taxslab_saved As Double
            Taxslab_saved = m.TaxSlabSaved

            ' The tax slab is dropped for mode "S", for terms under 10, and when sum assured is
            ' under ten times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                Taxslab_saved = 0
            Else
                If rdr.Item("PolicyTerm") < 10 Then
                    Taxslab_saved = 0
                ElseIf xSA / xAnnualisedPremium < 10 Then
                    Taxslab_saved = 0
                End If
            End If

            Dim taxtest As Double
            taxtest = 0
            ' Premium eligible for tax saving is capped at 100000. For example, a premium of
            ' 150000 at a 30% slab gives 30000 saved and an after-tax premium of 120000.
            If xAnnualisedPremium <= 100000 Then
                taxtest = xAnnualisedPremium
            Else
                taxtest = 100000
            End If

            ZZtaxSaved = Math.Round(taxtest * Taxslab_saved / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            Call WriteLineInCashFlowEND()
        Loop

        PPP = rdr.Item("pensionpurchaseprice")
        PM = rdr.Item("PensionMode")
        PA = rdr.Item("Pensionamount")
        PT = rdr.Item("PensionType")
        Pct = 0
        ' Pct turns the pension amount per instalment into a yearly amount. "M" is handled through
        ' PMCtrl and the loop below, and any other mode sets Fct2, so no pension rows are written.
        If Mid(PM, 1, 1) = "Y" Then
            Pct = 1
        ElseIf Mid(PM, 1, 1) = "H" Then
            Pct = 2
        ElseIf Mid(PM, 1, 1) = "Q" Then
            Pct = 4
        ElseIf Mid(PM, 1, 1) = "M" Then
            PMCtrl = True
        Else
            MsgBox("Pension Mode Incorrect", MsgBoxStyle.Information, m.strCompany)
            Fct2 = True
        End If

        ' For monthly mode the first pass only sets Pct to 12 and PeriodMatched, then loops once
        ' more into the write branch. For Y, H and Q the first pass writes at once. For an
        ' unrecognised mode the inner test fails, and only the connection cleanup and Exit Do run.
        Do
            If PeriodMatched = True Or PMCtrl = False Then
                If PeriodMatched = True Or Fct2 = False Then
                    PeriodMatched = False
                    PA = PA * Pct
                    ' PensionType is compared as a number. Types 6 and 10 keep the purchase price
                    ' as risk cover during the pension years, and the others carry none.
                    If Not (PT = 6 Or PT = 10) Then
                        xNaturalRiskCover = 0
                        xAccidentRiskCover = 0
                    Else
                        xNaturalRiskCover = PPP
                        xAccidentRiskCover = PPP
                    End If

                    ' Closing this connection also ends the reader. All reader values have already
                    ' been copied into locals and fields.
                    con.Close()
                    con.Dispose()
                    con = Nothing
                    cmd.Dispose()
                    cmd = Nothing

                    'Year 1 Pension
                    xAge = xAge + 1
                    xYear = xYear + 1
                    xSBMat = xSA + xBonusAmount + xFABamount

                    ' The annual pension PA goes into the xSBMatAmount column, and every premium
                    ' and benefit column except the covers is written as 0. Only the two PSR
                    ' numbers are passed as parameters.
                    strSQL = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate," & _
                        " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, " & _
                        "xtaxsaved, xannualisedpremiumPT ,xSVamount, xLoanamount,xSBMatAmount, xnaturalriskcover, xaccidentriskcover)values(" & _
                         "?,?," & xcsrno & "," & xAge & "," & xYear & _
                         "," & 0 & "," & 0 & "," & 0 & "," & _
                         "" & 0 & "," & 0 & "," & 0 & ",0,0," & 0 & "," & 0 & "," & 0 & ",'" & 0 & "'," & _
                         "" & 0 & "," & 0 & ",0,0," & 0 & "," & 0 & _
                         "," & PA & "," & xNaturalRiskCover & "," & xAccidentRiskCover & ")"
                    Dim conc As OleDb.OleDbConnection
                    Dim cmdc As OleDb.OleDbCommand
                    conc = New OleDb.OleDbConnection(m.strConnXLDB)
                    If conc.State = 0 Then conc.Open()
                    cmdc = New OleDb.OleDbCommand(strSQL, conc)
                    cmdc.Parameters.AddWithValue("?", xpsrno1)
                    cmdc.Parameters.AddWithValue("?", xpsrno2)
                    cmdc.ExecuteNonQuery()
                    cmdc.Dispose()
                    cmdc = Nothing

                    ' Writes one row per age up to 99. For example, entry age 50 with a 10-year
                    ' term ends the policy loop at 59, the first pension row is age 60, this loop
                    ' writes ages 61 to 99, and the final row is age 100.
                    Do While xAge < 99
                        xAge = xAge + 1
                        xYear = xYear + 1
                        strSQL = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate," & _
                            " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, " & _
                            "xtaxsaved, xannualisedpremiumPT ,xSVamount, xLoanamount,xSBMatAmount, xnaturalriskcover, xaccidentriskcover)values(" & _
                             "?,?," & xcsrno & "," & xAge & "," & xYear & _
                             "," & 0 & "," & 0 & "," & 0 & "," & _
                             "" & 0 & "," & 0 & "," & 0 & ",0,0," & 0 & "," & 0 & "," & 0 & ",'" & 0 & "'," & _
                             "" & 0 & "," & 0 & ",0,0," & 0 & "," & 0 & _
                             "," & PA & "," & xNaturalRiskCover & "," & xAccidentRiskCover & ")"
                        If conc.State = 0 Then conc.Open()
                        cmdc = New OleDb.OleDbCommand(strSQL, conc)
                        cmdc.Parameters.AddWithValue("?", xpsrno1)
                        cmdc.Parameters.AddWithValue("?", xpsrno2)
                        cmdc.ExecuteNonQuery()
                        cmdc.Dispose()
                        cmdc = Nothing
                    Loop

                    'Final year SBMat value
                    xAge = xAge + 1
                    xYear = xYear + 1
                    xSBMat = PPP
                    xNaturalRiskCover = 0
                    xAccidentRiskCover = 0

                    ' The final row returns the purchase price in xSBMatAmount only for types 6
                    ' and 10, and it has zero risk cover.
                    If Not (PT = 6 Or PT = 10) Then
                        xSBMat = 0
                    Else
                        xSBMat = PPP
                    End If

                    strSQL = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate," & _
                            " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, " & _
                            "xtaxsaved, xannualisedpremiumPT ,xSVamount, xLoanamount,xSBMatAmount, xnaturalriskcover, xaccidentriskcover)values(" & _
                             "?,?," & xcsrno & "," & xAge & "," & xYear & _
                             "," & 0 & "," & 0 & "," & 0 & "," & _
                             "" & 0 & "," & 0 & "," & 0 & ",0,0," & 0 & "," & 0 & "," & 0 & ",'" & 0 & "'," & _
                             "" & 0 & "," & 0 & ",0,0," & 0 & "," & 0 & _
                             "," & xSBMat & "," & 0 & "," & 0 & ")"
                    Dim cmdj As OleDb.OleDbCommand
                    If conc.State = 0 Then conc.Open()
                    cmdj = New OleDb.OleDbCommand(strSQL, conc)
                    cmdj.Parameters.AddWithValue("?", xpsrno1)
                    cmdj.Parameters.AddWithValue("?", xpsrno2)
                    cmdj.ExecuteNonQuery()
                    cmdj.Dispose()
                    cmdj = Nothing
                    conc.Close()
                    conc.Dispose()
                End If
                ' Here con is still open only when the write branch was skipped, which happens for
                ' an unrecognised pension mode.
                If con IsNot Nothing Then
                    con.Close()
                    con.Dispose()
                    con = Nothing
                    cmd.Dispose()
                    cmd = Nothing
                End If
                Fct2 = False
                Exit Do
            Else
                PMCtrl = False
                Pct = 12
                PeriodMatched = True
            End If
        Loop While PeriodMatched = True
    End Sub

End Class
