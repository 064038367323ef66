' Builds year-by-year cash-flow rows for two routines, GSF_809 and GSF_810, from one input row in
' inputtoPresentation. Each routine reads the first matching row and walks policy years 1 to
' PolicyTerm. For each year it fills the form's shared x-prefixed fields and calls a per-year
' writer with no arguments, so that writer can only see the year through those fields. After the
' loop, each routine appends one closing row to CashFlowSheet for the year after the term. That
' row carries identifiers, age, year, terms and a maturity amount, and every other column is zero.
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits Form

#Region "809"

    Private Sub GSF_809(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim tmpSQL As String
        Dim dbXL As OleDbConnection
        Dim cmd As OleDbCommand
        Dim dbXL1 As OleDbConnection
        Dim cmd1 As OleDbCommand

        Dim drXL As OleDbDataReader

        ' OleDb binds "?" placeholders by position, not by name, so the two parameters below must
        ' be added in the same order as PSRNO1 and psrno2 appear here; csrno is an Integer and is
        ' concatenated directly.
        tmpSQL = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=" & csrno


        dbXL = New OleDbConnection(m.strConnXLDB)
        If dbXL.State = ConnectionState.Closed Then
            dbXL.Open()
        End If

        cmd = New OleDbCommand(tmpSQL, dbXL)
        cmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        drXL = cmd.ExecuteReader



        Dim Ytmp As Double
        Dim TmpRemViPC As Double
        Dim Premnotline As Double
        Dim ntmp As Integer

        Dim TaxSlabSaved As Double
        Dim A809 As Double

        ' Only the first matching row is used. The result of Read is not checked, so the query
        ' must return a row or the first column access fails.
        drXL.Read()
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        A809 = 0

        ' Runs once per policy year. If Policyterm is zero or less the body never runs, and the
        ' closing row then uses whatever age and year the shared fields already held.
        Do While PoltermCtr < drXL("Policyterm")
            PoltermCtr = PoltermCtr + 1
            xcsrno = drXL("CSRNo")

            xpsrno1 = drXL("psrno1")
            xpsrno2 = drXL("psrno2")
            xSOcount = drXL("SettlementOptionNumber")

            XMode = Mid(drXL("premiummode"), 1, 1)

            xAge = drXL("EntryAge") + (PoltermCtr - 1)
            ' Takes characters 7 to 10 of DOC, the year in a dd/mm/yyyy layout, and adds the years
            ' elapsed; year 3 adds 2.
            xYear = CInt(Math.Round(Val(Mid(drXL("DOC"), 7, 4)) + (PoltermCtr - 1)))


            xSA = drXL("BaseSumAssured")
            Premnotline = drXL("BaseSinglePremium")

            xsaMultiplier = 1

            xbonusRate = drXL("ProjectedBonusRate")
            FABrate = 0
            xFABrate = FABrate
            xFABamount = Math.Round((xSA * xFABrate / 1000))
            xlaRate = drXL("ProjectedLA")
            ' Growth always compounds over a fixed 10 years, whatever the term. A premium of
            ' 100000 at 5% gives 100000 × 1.05^10 − 100000 ≈ 62889.
            xlaAmount = (Premnotline) * ((1 + xlaRate / 100) ^ 10) - (Premnotline)
            xTRSA = 0
            xCIRsa = 0
            ntmp = 0
            If Mid(XMode, 1, 1) = "S" Then
                xModalPremium = drXL("BaseSinglePremium")
                ntmp = 1
            End If
            xaccsa = 0

            ' Once the counter passes PremiumTerm no premium is due; for example, with a
            ' PremiumTerm of 1, year 2 onward has annualised premium 0.
            If PoltermCtr - 1 >= drXL("PremiumTerm") Then
                xAnnualisedPremium = 0
            Else
                xModalPremium = drXL("BaseSinglePremium")
                xAnnualisedPremium = xModalPremium
            End If

            xSV = 0
            xLoan = 0


            xSBMat = 0
            Ytmp = 0
            A809 = Ytmp
            xBonusAmount = Math.Round(Ytmp, 0)
            TmpRemViPC = xNaturalRiskCover
            xNaturalRiskCover = Math.Round(xSA)

            xAccidentRiskCover = xNaturalRiskCover

            TaxSlabSaved = m.TaxSlabSaved
            ' The tax saving applies only to non-single modes with a term of at least 10 and a sum
            ' assured of at least ten times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                TaxSlabSaved = 0
            Else
                If drXL("PolicyTerm") < 10 Then TaxSlabSaved = 0
                If (xSA / xAnnualisedPremium) < 10 Then TaxSlabSaved = 0

            End If

            Dim ubb As Double
            ubb = 0
            ' The premium eligible for tax saving is capped at 100000: a premium of 150000 at a
            ' 20% slab saves 20000, leaving 130000 net.
            ubb = If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000)
            ZZtaxSaved = Math.Round(ubb * TaxSlabSaved / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            xPlanCode = drXL("plancode")
            xPolterm = drXL("PolicyTerm")
            xPrmTerm = drXL("PremiumTerm")

            ' Year 1 has no surrender value. Later years use 90% of the single premium, and the
            ' loan is 70% of that, rounded down to a multiple of 250: 55555 gives an SV of
            ' 49999.5, a raw loan of 34999.65, and a loan of 34750.
            If PoltermCtr <= 1 Then
                xSV = 0
            Else
                xSV = Premnotline * (0.9)
                xLoan = (xSV * 0.7)
                xLoan = xLoan - (xLoan Mod 250)
            End If

            ' Must come last in the iteration because it sees this year only through the shared
            ' fields set above.
            WriteLineInCashFlowEND()


        Loop
        ' The reader's rows are no longer needed, so the input connection is closed before a
        ' second connection is opened for the insert.
        dbXL.Close()
        dbXL.Dispose()
        dbXL = Nothing
        cmd.Dispose()
        cmd = Nothing

        ' The closing row is one year past the last loop year. Its maturity is the sum assured
        ' plus the 10-year growth from the loop.
        xAge = xAge + 1
        xYear = xYear + 1
        xSBMat = Math.Round(xSA + xlaAmount)

        Dim insertSQL As String

        insertSQL = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate," & _
                                " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT ,xSVamount, xLoanamount,xSBMatAmount, xnaturalriskcover, xaccidentriskcover,xpolterm, xprmterm, xplancode)values("

        ' The two leading placeholders and the final one take psrno1, psrno2 and plancode in that
        ' order; the string yields 29 values for the 29 listed columns.
        insertSQL = insertSQL & "?,?," & _
                xcsrno & "," & xAge & "," & xYear & ","

        insertSQL = insertSQL & 0 & "," & 0 & "," & 0 & ","

        ' xMode is written as the quoted text '0'; all other numeric columns except xSBMat, the
        ' terms and the keys are literal zeros.
        insertSQL = insertSQL & 0 & "," & 0 & "," & 0 & ",0,0," & _
                        0 & "," & 0 & "," & 0 & ",'" & _
                        0 & "'," & 0 & "," & _
                        0 & ",0,0," & 0 & "," & _
                        0 & "," & xSBMat & "," & _
                        0 & "," & 0 & "," & _
                          xPolterm & "," & xPrmTerm & ",?)"


        dbXL1 = New OleDbConnection(m.strConnXLDB)
        If dbXL1.State = ConnectionState.Closed Then
            dbXL1.Open()
        End If
        cmd1 = New OleDbCommand(insertSQL, dbXL1)
        ' Added in placeholder order: the first two "?" and then the trailing "?" for plancode.
        cmd1.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        cmd1.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        cmd1.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))

        cmd1.ExecuteNonQuery()
        dbXL1.Close()
        dbXL1.Dispose()
        dbXL1 = Nothing
        cmd1.Dispose()
        cmd1 = Nothing
    End Sub
#End Region
#Region "810"

    Private Sub GSF_810(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim tmpSQL As String
        Dim dbXL As OleDbConnection
        Dim cmd As OleDbCommand
        Dim dbXL1 As OleDbConnection
        Dim cmd1 As OleDbCommand

        Dim drXL As OleDbDataReader
        ' Same positional parameter binding and first-row-only read as in GSF_809.
        tmpSQL = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=" & csrno
        dbXL = New OleDbConnection(m.strConnXLDB)
        If dbXL.State = ConnectionState.Closed Then
            dbXL.Open()
        End If
        cmd = New OleDbCommand(tmpSQL, dbXL)
        cmd.Parameters.AddWithValue("@psrno1", If(psrno1, ""))
        cmd.Parameters.AddWithValue("@psrno2", If(psrno2, ""))
        drXL = cmd.ExecuteReader

        Dim ModalPremium As Double
        Dim AnnualisedmodalPremium As Double
        Dim TaxSlabSaved As Double
        Dim Tmpsum As Double
        Dim xPensionTerms As String
        Dim PAmt As Double
        Dim PSBmat As Double
        drXL.Read()
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        xSBMat = 0
        Do While PoltermCtr < drXL("Policyterm")
            PoltermCtr = PoltermCtr + 1

            xcsrno = drXL("CSRNo")
            xpsrno1 = drXL("psrno1")
            xpsrno2 = drXL("psrno2")
            xSOcount = drXL("SettlementOptionNumber")
            xAge = drXL("EntryAge") + (PoltermCtr - 1)
            xYear = CInt(Math.Round(Val(Mid(drXL("DOC"), 7, 4)) + (PoltermCtr - 1)))
            xSA = drXL("BaseSumAssured")
            xprojectedLA = drXL("ProjectedLA")

            ' For plan 810, the sum assured becomes the single premium only for pension types 6
            ' and 10; otherwise it is zero. Other plan codes keep BaseSumAssured.
            If drXL("Plancode") = "810" Then
                If (drXL("PensionType") = "6" Or drXL("PensionType") = "10") Then
                    xSA = drXL("BaseSinglePremium")
                Else
                    xSA = 0
                End If
            End If
            xbonusRate = 0
            xbonusRate = 0
            xBonusAmount = 0
            FABrate = 0
            xFABrate = 0
            xFABamount = 0

            xlaRate = 0
            xlaAmount = 0

            xTRSA = 0
            xCIRsa = 0
            ' The mode is forced to "Single", so the tax-slab check below always sets the saving
            ' to 0, and the net premium equals the annualised premium.
            XMode = "Single"
            ModalPremium = 0
            AnnualisedmodalPremium = 0
            xaccsa = 0
            ' The premium is paid only in year 1; every later year shows zero premium.
            If PoltermCtr <= 1 Then
                xAnnualisedPremium = drXL("BaseSinglePremium")
            Else
                xModalPremium = 0
                xAnnualisedPremium = 0
            End If
            xLoan = 0
            xsaMultiplier = 1

            If (drXL("PensionType") = "6" Or drXL("PensionType") = "10") Then
                xNaturalRiskCover = xSA * xsaMultiplier
                xAccidentRiskCover = xNaturalRiskCover
            Else
                xNaturalRiskCover = 0
                xAccidentRiskCover = 0
            End If

            TaxSlabSaved = m.TaxSlabSaved
            If Mid(XMode, 1, 1) = "S" Then
                TaxSlabSaved = 0
            Else
                If drXL("PolicyTerm") < 10 Then TaxSlabSaved = 0
                If (xSA / xAnnualisedPremium) < 10 Then TaxSlabSaved = 0

            End If

            Dim ubb As Double
            ubb = 0
            ubb = If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000)
            ZZtaxSaved = Math.Round(ubb * TaxSlabSaved / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved

            xPlanCode = drXL("plancode")
            xPolterm = drXL("PolicyTerm")
            xPrmTerm = drXL("PremiumTerm")
            xPensionTerms = drXL("PensioNMode")
            PAmt = drXL("PensionAmount")

            PSBmat = 0

            ' Converts the instalment to a yearly amount from the first letter of the pension
            ' mode: Y ×1, H ×2, Q ×4, M ×12. Any other letter leaves 0.
            If Mid(xPensionTerms, 1, 1) = "Y" Then
                PSBmat = Math.Round(PAmt)
            ElseIf Mid(xPensionTerms, 1, 1) = "H" Then
                PSBmat = Math.Round(PAmt * 2)
            ElseIf Mid(xPensionTerms, 1, 1) = "Q" Then
                PSBmat = Math.Round(PAmt * 4)
            ElseIf Mid(xPensionTerms, 1, 1) = "M" Then
                PSBmat = Math.Round(PAmt * 12)
            End If

            xSBMat = CDbl(PSBmat.ToString)
            Tmpsum = 0

            ' From year 3 a simple 3% of the yearly pension is added per year after year 2: a
            ' yearly 12000 in year 5 gives 12000 × 0.03 × 3 = 1080.
            If PoltermCtr > 2 Then
                Tmpsum = xSBMat * (3 / 100) * (PoltermCtr - 2)

            End If

            ' Only pension type 7 receives the increase; for type 7 the example above gives 13080.
            If Not (drXL("PensionType") = "7") Then
                xSBMat = xSBMat + 0    'Bonusamount hasn't to be considered as yet.
            Else
                xSBMat = Math.Round(xSBMat + Tmpsum)

            End If

            ' No pension is shown in year 1, whatever the type.
            If PoltermCtr = 1 Then
                xSBMat = 0
            End If

            ' Uses the year-820 writer variant with no arguments, so it reads this year through
            ' the shared fields set above.
            WriteLineInCashFlowEND168()

        Loop
        dbXL.Close()
        dbXL.Dispose()
        dbXL = Nothing
        cmd.Dispose()
        cmd = Nothing

        xAge = xAge + 1
        xYear = xYear + 1
        ' The closing row returns the last loop's sum assured: the single premium for plan 810
        ' types 6 and 10, and 0 for other plan 810 types.
        xSBMat = xSA

        Dim insertSQL As String

        insertSQL = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate," & _
                                  " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values("

        ' Same 29-column layout and placeholder order as the GSF_809 insert, with xSBMat in the
        ' maturity column.
        insertSQL = insertSQL & "?,?," & _
                xcsrno & "," & xAge & "," & xYear & ","

        insertSQL = insertSQL & 0 & "," & 0 & "," & 0 & ","

        insertSQL = insertSQL & 0 & "," & 0 & "," & 0 & ",0,0," & _
                        0 & "," & 0 & "," & 0 & ",'" & _
                        0 & "'," & 0 & "," & _
                        0 & "," & 0 & "," & _
                        0 & "," & 0 & "," & _
                        0 & "," & xSBMat & "," & _
                        0 & "," & 0 & "," & _
                          xPolterm & "," & xPrmTerm & ",?)"


        dbXL1 = New OleDbConnection(m.strConnXLDB)
        If dbXL1.State = ConnectionState.Closed Then
            dbXL1.Open()
        End If
        cmd1 = New OleDbCommand(insertSQL, dbXL1)
        ' These must match the three "?" placeholders in order: psrno1, psrno2, then plancode.
        cmd1.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        cmd1.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        cmd1.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))

        cmd1.ExecuteNonQuery()
        dbXL1.Close()
        dbXL1.Dispose()
        dbXL1 = Nothing
        cmd1.Dispose()
        cmd1 = Nothing
    End Sub
#End Region

End Class
