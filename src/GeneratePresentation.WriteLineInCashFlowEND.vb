' Appends one cash-flow row per call to an OleDb database reached through m.strConnXLDB. Each row
' copies the form's current field values (age, year, sums assured, bonuses, premiums, surrender
' and loan values, risk covers, terms and plan code) into positional parameters. The three
' CashFlowSheet writers share one 29-column layout and differ only in what goes into xlaRate,
' xlaAmount and xSBMatamount. The ULIP writer targets CashFlowSheetULIP and appends
' fund-accounting columns. Nothing is computed here, so the caller must set every field before
' calling, and each call opens and closes its own connection.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Management
Imports PdfSharp.Fonts
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    'these are ULIP Variables

    Private Sub WriteLineInCashFlowEND()

        ' Writes the current row into CashFlowSheet. Plan 913 is the only plan whose xlaRate and
        ' xlaAmount fields reach the table, and xSBMatamount is always written as 0.
        Dim sql As String
        sql = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        sql = sql & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values("

        ' The placeholders come in groups of 8, 5, 8 and 8, giving 29 that line up one to one with
        ' the column list above. Adding or removing a column needs a matching ? here and a
        ' parameter in the same position below.
        sql = sql & "?,?,?,?,?,?,?,?,"
        sql = sql & "?,?,?,?,?,"
        sql = sql & "?,?,?,?,?,?,?,?"
        sql = sql & ",?,?,?,?,?,?,?,?)"

        Dim cnn As OleDbConnection
        ' A fresh connection is created and opened for this single insert and released right after
        ' ExecuteNonQuery, so no connection is held between rows.
        cnn = New OleDbConnection(m.strConnXLDB)
        If cnn.State = ConnectionState.Closed Then cnn.Open()

        Dim cmd As New OleDbCommand(sql, cnn)
        ' OleDb binds ? placeholders by position, not by the @ names, so these AddWithValue calls
        ' must stay in exactly the column order of the INSERT. If(xpsrno1, "") swaps Nothing for
        ' an empty string so the parameter always carries a value.
        cmd.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        cmd.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        cmd.Parameters.AddWithValue("@xcsrno", xcsrno)
        ' AddWithValue infers the OleDb type from the value it is given, so CDbl fixes this
        ' parameter as Double whatever type xAge holds.
        cmd.Parameters.AddWithValue("@xAge", CDbl(xAge))
        cmd.Parameters.AddWithValue("@xYear", xYear)
        cmd.Parameters.AddWithValue("@xSA", xSA)
        cmd.Parameters.AddWithValue("@xsaMultiplier", xsaMultiplier)
        cmd.Parameters.AddWithValue("@xbonusRate", xbonusRate)
        cmd.Parameters.AddWithValue("@xBonusAmount", xBonusAmount)
        cmd.Parameters.AddWithValue("@xFABrate", xFABrate)
        cmd.Parameters.AddWithValue("@xFABamount", xFABamount)
        ' VB treats a Nothing string as equal to "", so a missing plan code also takes the zero
        ' branch. Any code other than "913", for example "914", puts 0 in both columns regardless
        ' of the fields.
        If xPlanCode <> "913" Then
            cmd.Parameters.AddWithValue("@xlaRate", 0)
            cmd.Parameters.AddWithValue("@xlaAmount", 0)
        Else
            cmd.Parameters.AddWithValue("@xlaRate", xlaRate)
            cmd.Parameters.AddWithValue("@xlaAmount", xlaAmount)
        End If
        cmd.Parameters.AddWithValue("@xaccsa", xaccsa)
        cmd.Parameters.AddWithValue("@xtrsa", xTRSA)
        cmd.Parameters.AddWithValue("@xcirsa", xCIRsa)
        cmd.Parameters.AddWithValue("@xMode", If(XMode, ""))
        cmd.Parameters.AddWithValue("@xModalPremium", xModalPremium)
        cmd.Parameters.AddWithValue("@xAnnualisedPremium", xAnnualisedPremium)
        ' xtaxsaved and xannualisedpremiumPT are fed from the ZZ-prefixed fields rather than
        ' x-prefixed ones. The PT value is forced to Double in the same way as xAge.
        cmd.Parameters.AddWithValue("@xtaxsaved", ZZtaxSaved)
        cmd.Parameters.AddWithValue("@xannualisedpremiumPT", CDbl(ZZAnnualisedPremiumPT))
        cmd.Parameters.AddWithValue("@xSVamount", xSV)
        cmd.Parameters.AddWithValue("@xLoanamount", xLoan)
        ' This writer never stores a value in xSBMatamount; WriteLineInCashFlowEND168 is the one
        ' that writes xSBMat in this position.
        cmd.Parameters.AddWithValue("@xSBMatamount", 0)
        cmd.Parameters.AddWithValue("@xNaturalRiskCover", xNaturalRiskCover)
        cmd.Parameters.AddWithValue("@xAccidentRiskCover", xAccidentRiskCover)
        cmd.Parameters.AddWithValue("@xpolterm", xPolterm)
        cmd.Parameters.AddWithValue("@xprmterm", xPrmTerm)
        cmd.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))
        ' The statement inserts a single row, so a caller building a schedule must update the
        ' fields and call this once for each row it wants.
        cmd.ExecuteNonQuery()
        cnn.Close()
        cnn.Dispose()
        cnn = Nothing
        cmd.Dispose()
        cmd = Nothing

    End Sub
    ''' <summary>
    ''' Same row layout as WriteLineInCashFlowEND, but the loan-rate columns are always 0. It is the
    ''' variant (with WriteLineInCashFlowMB) that writes xSBMat instead of 0.
    ''' </summary>
    Private Sub WriteLineInCashFlowEND168()

        ' Builds the same 29-column INSERT into CashFlowSheet as WriteLineInCashFlowEND. Any
        ' change to the columns there must be mirrored here to keep the two layouts identical.
        Dim sql As String
        sql = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        sql = sql & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values("

        sql = sql & "?,?,?,?,?,?,?,?,"
        sql = sql & "?,?,?,?,?,"
        sql = sql & "?,?,?,?,?,?,?,?"
        sql = sql & ",?,?,?,?,?,?,?,?)"

        Dim cnn As OleDbConnection
        cnn = New OleDbConnection(m.strConnXLDB)
        If cnn.State = ConnectionState.Closed Then cnn.Open()

        Dim cmd As New OleDbCommand(sql, cnn)
        cmd.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        cmd.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        cmd.Parameters.AddWithValue("@xcsrno", xcsrno)
        cmd.Parameters.AddWithValue("@xAge", CDbl(xAge))
        cmd.Parameters.AddWithValue("@xYear", xYear)
        cmd.Parameters.AddWithValue("@xSA", xSA)
        cmd.Parameters.AddWithValue("@xsaMultiplier", xsaMultiplier)
        cmd.Parameters.AddWithValue("@xbonusRate", xbonusRate)
        cmd.Parameters.AddWithValue("@xBonusAmount", xBonusAmount)
        cmd.Parameters.AddWithValue("@xFABrate", xFABrate)
        cmd.Parameters.AddWithValue("@xFABamount", xFABamount)
        cmd.Parameters.AddWithValue("@xlaRate", 0)
        cmd.Parameters.AddWithValue("@xlaAmount", 0)
        cmd.Parameters.AddWithValue("@xaccsa", xaccsa)
        cmd.Parameters.AddWithValue("@xtrsa", xTRSA)
        cmd.Parameters.AddWithValue("@xcirsa", xCIRsa)
        cmd.Parameters.AddWithValue("@xMode", If(XMode, ""))
        cmd.Parameters.AddWithValue("@xModalPremium", xModalPremium)
        cmd.Parameters.AddWithValue("@xAnnualisedPremium", xAnnualisedPremium)
        cmd.Parameters.AddWithValue("@xtaxsaved", ZZtaxSaved)
        cmd.Parameters.AddWithValue("@xannualisedpremiumPT", CDbl(ZZAnnualisedPremiumPT))
        cmd.Parameters.AddWithValue("@xSVamount", xSV)
        cmd.Parameters.AddWithValue("@xLoanamount", xLoan)
        cmd.Parameters.AddWithValue("@xSBMatamount", xSBMat)
        cmd.Parameters.AddWithValue("@xNaturalRiskCover", xNaturalRiskCover)
        cmd.Parameters.AddWithValue("@xAccidentRiskCover", xAccidentRiskCover)
        cmd.Parameters.AddWithValue("@xpolterm", xPolterm)
        cmd.Parameters.AddWithValue("@xprmterm", xPrmTerm)
        cmd.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))
        cmd.ExecuteNonQuery()
        cnn.Close()
        cnn.Dispose()
        cnn = Nothing
        cmd.Dispose()
        cmd = Nothing

    End Sub
    ''' <summary>
    ''' Same as WriteLineInCashFlowEND except that the loan-rate columns are 0 for every plan,
    ''' including 913. During a ULIP pass (itisULIP) the row goes to CashFlowSheetULIP instead.
    ''' </summary>
    Private Sub WriteLineInCashFlowENDNONULIP802()
        ' The colon joins both statements on the If line, so Exit Sub runs only when itisULIP is
        ' True. Otherwise control falls through to the CashFlowSheet insert below.
        If itisULIP Then WriteLineInCashFlowENDULIP() : Exit Sub

        Dim sql As String
        sql = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        sql = sql & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values("

        sql = sql & "?,?,?,?,?,?,?,?,"
        sql = sql & "?,?,?,?,?,"
        sql = sql & "?,?,?,?,?,?,?,?"
        sql = sql & ",?,?,?,?,?,?,?,?)"

        Dim cnn As OleDbConnection
        cnn = New OleDbConnection(m.strConnXLDB)
        If cnn.State = ConnectionState.Closed Then cnn.Open()

        Dim cmd As New OleDbCommand(sql, cnn)
        cmd.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        cmd.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        cmd.Parameters.AddWithValue("@xcsrno", xcsrno)
        cmd.Parameters.AddWithValue("@xAge", CDbl(xAge))
        cmd.Parameters.AddWithValue("@xYear", xYear)
        cmd.Parameters.AddWithValue("@xSA", xSA)
        cmd.Parameters.AddWithValue("@xsaMultiplier", xsaMultiplier)
        cmd.Parameters.AddWithValue("@xbonusRate", xbonusRate)
        cmd.Parameters.AddWithValue("@xBonusAmount", xBonusAmount)
        cmd.Parameters.AddWithValue("@xFABrate", xFABrate)
        cmd.Parameters.AddWithValue("@xFABamount", xFABamount)
        cmd.Parameters.AddWithValue("@xlaRate", 0)
        cmd.Parameters.AddWithValue("@xlaAmount", 0)
        cmd.Parameters.AddWithValue("@xaccsa", xaccsa)
        cmd.Parameters.AddWithValue("@xtrsa", xTRSA)
        cmd.Parameters.AddWithValue("@xcirsa", xCIRsa)
        cmd.Parameters.AddWithValue("@xMode", If(XMode, ""))
        cmd.Parameters.AddWithValue("@xModalPremium", xModalPremium)
        cmd.Parameters.AddWithValue("@xAnnualisedPremium", xAnnualisedPremium)
        cmd.Parameters.AddWithValue("@xtaxsaved", ZZtaxSaved)
        cmd.Parameters.AddWithValue("@xannualisedpremiumPT", CDbl(ZZAnnualisedPremiumPT))
        cmd.Parameters.AddWithValue("@xSVamount", xSV)
        cmd.Parameters.AddWithValue("@xLoanamount", xLoan)
        ' As in WriteLineInCashFlowEND, no xSBMat value is written here. Plan 913 rows therefore
        ' differ from that method only in the xlaRate and xlaAmount columns.
        cmd.Parameters.AddWithValue("@xSBMatamount", 0)
        cmd.Parameters.AddWithValue("@xNaturalRiskCover", xNaturalRiskCover)
        cmd.Parameters.AddWithValue("@xAccidentRiskCover", xAccidentRiskCover)
        cmd.Parameters.AddWithValue("@xpolterm", xPolterm)
        cmd.Parameters.AddWithValue("@xprmterm", xPrmTerm)
        cmd.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))
        cmd.ExecuteNonQuery()
        cnn.Close()
        cnn.Dispose()
        cnn = Nothing
        cmd.Dispose()
        cmd = Nothing

    End Sub
    ''' <summary>
    ''' Writes one row to CashFlowSheetULIP, holding the shared policy columns without xtaxsaved and
    ''' xannualisedpremiumPT. These are followed by the fund movement from opening balance through
    ''' charges, growth and fund management charge to closing value.
    ''' WriteLineInCashFlowENDNONULIP802 hands off to this method when itisULIP is set.
    ''' </summary>
    Private Sub WriteLineInCashFlowENDULIP()

        Dim sql As String
        sql = "insert into CashFlowSheetULIP (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        sql = sql & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode,xOpeningBalance,xPremiumInput,xAllocationChargeRate,xAllocationCharge,xMortalitySA,xMortalityChargeRate,xMortalityCharge,xAccBenSA,xAccBenChargeRate,xAccBenCharge,xCIRBenSA,xCIRbenChargeRate,xCIRBenCharge,xPolAdminCharge,xFundleftpostcharges,xFundType, xFundGrowthRate ,xFundValueAfterGrowth, xfmcrate , xfmCharge ,xFundValueAfterCharge ,xWithdrawalAmount,xNetFundValueEOY)values("


        sql = sql & "?,?,?,?,?,?,?,?,"


        sql = sql & "?,?,?,?,?,"


        ' This group has 6 placeholders rather than 8 because the ULIP table has no xtaxsaved or
        ' xannualisedpremiumPT columns. The parameter list below skips those two as well, so
        ' positions stay aligned and the column total is 8+5+6+8+23 = 50.
        sql = sql & "?,?,?,?,?,?"

        sql = sql & ",?,?,?,?,?,?,?,?"

        ' These placeholders cover the 23 fund columns from xOpeningBalance to xNetFundValueEOY,
        ' in that order, and must match the 23 parameters added from xOpeningBalance onward.
        sql = sql & ",?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

        Dim cnn As OleDbConnection
        cnn = New OleDbConnection(m.strConnXLDB)
        If cnn.State = ConnectionState.Closed Then cnn.Open()

        Dim cmd As New OleDbCommand(sql, cnn)
        cmd.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        cmd.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        cmd.Parameters.AddWithValue("@xcsrno", xcsrno)
        cmd.Parameters.AddWithValue("@xAge", CDbl(xAge))
        cmd.Parameters.AddWithValue("@xYear", xYear)
        cmd.Parameters.AddWithValue("@xSA", xSA)
        cmd.Parameters.AddWithValue("@xsaMultiplier", xsaMultiplier)
        cmd.Parameters.AddWithValue("@xbonusRate", xbonusRate)
        cmd.Parameters.AddWithValue("@xBonusAmount", xBonusAmount)
        cmd.Parameters.AddWithValue("@xFABrate", xFABrate)
        cmd.Parameters.AddWithValue("@xFABamount", xFABamount)
        cmd.Parameters.AddWithValue("@xlaRate", 0)
        cmd.Parameters.AddWithValue("@xlaAmount", 0)
        cmd.Parameters.AddWithValue("@xaccsa", xaccsa)
        cmd.Parameters.AddWithValue("@xtrsa", xTRSA)
        cmd.Parameters.AddWithValue("@xcirsa", xCIRsa)
        cmd.Parameters.AddWithValue("@xMode", If(XMode, ""))
        cmd.Parameters.AddWithValue("@xModalPremium", xModalPremium)
        cmd.Parameters.AddWithValue("@xAnnualisedPremium", xAnnualisedPremium)
        cmd.Parameters.AddWithValue("@xSVamount", xSV)
        cmd.Parameters.AddWithValue("@xLoanamount", xLoan)
        cmd.Parameters.AddWithValue("@xSBMatamount", 0)
        cmd.Parameters.AddWithValue("@xNaturalRiskCover", xNaturalRiskCover)
        cmd.Parameters.AddWithValue("@xAccidentRiskCover", xAccidentRiskCover)
        cmd.Parameters.AddWithValue("@xpolterm", xPolterm)
        cmd.Parameters.AddWithValue("@xprmterm", xPrmTerm)
        cmd.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))
        ' The opening balance comes from xFVBOY. xPremiumInput repeats xAnnualisedPremium, so the
        ' premium appears twice in the row.
        cmd.Parameters.AddWithValue("@xOpeningBalance", xFVBOY)
        cmd.Parameters.AddWithValue("@xPremiumInput", xAnnualisedPremium)
        ' This rate is multiplied by 100 before storing, so a field value of 0.05 becomes 5. The
        ' other rate fields in this row are written unscaled.
        cmd.Parameters.AddWithValue("@xAllocationChargeRate", xAllocationChargeRate * 100)
        cmd.Parameters.AddWithValue("@xAllocationCharge", xAllocationCharge)
        cmd.Parameters.AddWithValue("@xMortalitySA", xMortalitySA)
        cmd.Parameters.AddWithValue("@xMortalityChargeRate", xmortalityRate)
        cmd.Parameters.AddWithValue("@xMortalityCharge", xMortalityCharge)
        ' xAccBenSA reuses xaccsa, the same value already written to the xaccsa column earlier in
        ' this row.
        cmd.Parameters.AddWithValue("@xAccBenSA", xaccsa)
        cmd.Parameters.AddWithValue("@xAccBenChargeRate", xABchargeRate)
        cmd.Parameters.AddWithValue("@xAccBenCharge", xABcharge)
        cmd.Parameters.AddWithValue("@xCIRBenSA", xCIRbenSA)
        ' The CIR charge rate is taken from the field CIC. The CIR sum assured comes from
        ' xCIRbenSA, not from the xCIRsa value written to xcirsa.
        cmd.Parameters.AddWithValue("@xCIRbenChargeRate", CIC)
        cmd.Parameters.AddWithValue("@xCIRBenCharge", xCIcharge)
        cmd.Parameters.AddWithValue("@xPolAdminCharge", xPolAdminCh)
        cmd.Parameters.AddWithValue("@xFundleftpostcharges", xInvestibleFund)
        ' xFundType is the only fund column guarded against Nothing; the numeric fields are passed
        ' as they are.
        cmd.Parameters.AddWithValue("@xFundType", If(xFundType, ""))
        cmd.Parameters.AddWithValue("@xFundGrowthRate", xFundGrowthRate)
        cmd.Parameters.AddWithValue("@xFundValueAfterGrowth", xFundAfterGrowth)
        cmd.Parameters.AddWithValue("@xfmcrate", xfmcrate)
        cmd.Parameters.AddWithValue("@xfmCharge", xFMC)
        cmd.Parameters.AddWithValue("@xFundValueAfterCharge", xFVEOY)
        ' Withdrawals are always written as 0. That is why xFVEOY serves both as the value after
        ' the fund management charge and as the net closing value on the next line.
        cmd.Parameters.AddWithValue("@xWithdrawalAmount", 0)
        cmd.Parameters.AddWithValue("@xNetFundValueEOY", xFVEOY)
        cmd.ExecuteNonQuery()
        cnn.Close()
        cnn.Dispose()
        cnn = Nothing
        cmd.Dispose()
        cmd = Nothing

    End Sub

End Class
