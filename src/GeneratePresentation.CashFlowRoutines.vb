Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets FABrate (per thousand SA) from FAB_Sach_2007 for the band holding the sum assured at
    ''' the given term; 0 when no row matches.
    ''' </summary>
    Private Sub FindFABrate(ByVal xTerm, ByVal xSumAssured)
        FABrate = FindRateFromTable("select FAB from FAB_Sach_2007 where polterm=? and safrom<=? and sato>=?", xTerm, xSumAssured)
    End Sub

    ''' <summary>Same as FindFABrate, from the money-back table FABMoneyBack.</summary>
    Private Sub FindFABrateMB(ByVal xTerm, ByVal xSumAssured)
        FABrate = FindRateFromTable("select FAB from FABMoneyBack where term=? and safrom<=? and sato>=?", xTerm, xSumAssured)
    End Sub

    ''' <summary>Same as FindFABrate, from the Jeevan Surabhi table FABJeevanSurabhi.</summary>
    Private Sub FindFABrateSurabhi(ByVal xTerm, ByVal xSumAssured)
        FABrate = FindRateFromTable("select FAB from FABJeevanSurabhi where term=? and safrom<=? and sato>=?", xTerm, xSumAssured)
    End Sub

    Private Function FindRateFromTable(ByVal strSQL As String, ByVal xTerm As Object, ByVal xSumAssured As Object) As Double
        Dim conFAB As New OleDbConnection(m.strConnXLDB)
        If conFAB.State = ConnectionState.Closed Then conFAB.Open()
        Dim cmdFAB As New OleDbCommand(strSQL, conFAB)
        ' OleDb binds "?" by position: term, then the sum assured twice.
        cmdFAB.Parameters.AddWithValue("@term", Val(xTerm))
        cmdFAB.Parameters.AddWithValue("@safrom", Val(xSumAssured))
        cmdFAB.Parameters.AddWithValue("@sato", Val(xSumAssured))
        Dim drFAB As OleDbDataReader = cmdFAB.ExecuteReader
        Dim xRate As Double = 0
        If drFAB.Read() Then xRate = drFAB("FAB")
        drFAB.Close()
        cmdFAB.Dispose()
        conFAB.Close()
        conFAB.Dispose()
        Return xRate
    End Function

    ''' <summary>
    ''' Sets PaidUpFactorMB from PaidUpValuesMoneyBack for the plan and the completed years; 0 when
    ''' no row matches. The table is keyed by plan and duration only, so the term is not used.
    ''' </summary>
    Private Sub FindPaidUpFactor(ByVal xplan, ByVal xTerm, ByVal PaidUpDurationMB)
        Dim conPU As New OleDbConnection(m.strConnXLDB)
        If conPU.State = ConnectionState.Closed Then conPU.Open()
        Dim cmdPU As New OleDbCommand("select Paidupfactor from PaidUpValuesMoneyBack WHERE planno=? and duration=?", conPU)
        cmdPU.Parameters.AddWithValue("@planno", CStr(xplan))
        cmdPU.Parameters.AddWithValue("@duration", Val(PaidUpDurationMB))
        Dim drPU As OleDbDataReader = cmdPU.ExecuteReader
        PaidUpFactorMB = 0
        If drPU.Read() Then PaidUpFactorMB = drPU("Paidupfactor")
        drPU.Close()
        cmdPU.Dispose()
        conPU.Close()
        conPU.Dispose()
    End Sub

    ''' <summary>
    ''' Maturity row of the endowment plans: one year after the last policy year, paying sum
    ''' assured plus the last year's bonus and FAB.
    ''' </summary>
    Private Sub CommonMatRoutine()
        xAge = xAge + 1
        xYear = xYear + 1
        xSBMat = xSA + xBonusAmount + xFABamount
        CommonMatRoutineMB()
    End Sub

    ''' <summary>
    ''' Inserts the maturity row from xAge, xYear and xSBMat as the caller left them (money-back
    ''' plans set all three themselves). Premiums, values and covers are 0 in this row.
    ''' </summary>
    Private Sub CommonMatRoutineMB()
        Dim sql As String
        sql = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        sql = sql & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values("
        sql = sql & "?,?,?,?,?,?,?,0,0,0,0,0,0,0,0,0,'0',0,0,0,0,0,0,?,0,0,?,?,?)"
        Dim cnn As New OleDbConnection(m.strConnXLDB)
        If cnn.State = ConnectionState.Closed Then cnn.Open()
        Dim cmd As New OleDbCommand(sql, cnn)
        cmd.Parameters.AddWithValue("@xpsr1", If(xpsrno1, ""))
        cmd.Parameters.AddWithValue("@xpsr2", If(xpsrno2, ""))
        cmd.Parameters.AddWithValue("@xcsrno", xcsrno)
        cmd.Parameters.AddWithValue("@xAge", CDbl(xAge))
        cmd.Parameters.AddWithValue("@xYear", xYear)
        cmd.Parameters.AddWithValue("@xSA", xSA)
        cmd.Parameters.AddWithValue("@xsaMultiplier", xsaMultiplier)
        cmd.Parameters.AddWithValue("@xSBMatamount", xSBMat)
        cmd.Parameters.AddWithValue("@xpolterm", xPolterm)
        cmd.Parameters.AddWithValue("@xprmterm", xPrmTerm)
        cmd.Parameters.AddWithValue("@xplancode", If(xPlanCode, ""))
        cmd.ExecuteNonQuery()
        cnn.Close()
        cnn.Dispose()
        cmd.Dispose()
        xSBMat = 0
    End Sub

    ''' <summary>
    ''' Money-back form of WriteLineInCashFlowEND: the row also carries this year's loyalty
    ''' addition (xlaRate, xlaAmount) and survival benefit (xSBMat).
    ''' </summary>
    Private Sub WriteLineInCashFlowMB()
        Dim sql As String
        sql = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, xsaMultiplier , xbonusRate,"
        sql = sql & " xBonusAmount, xFABrate,xFABamount,xlaRate,xlaAmount, xaccsa ,xtrsa, xcirsa,xMode,xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT, xSVamount, xLoanamount,xSBMatamount, xNaturalRiskCover, xAccidentRiskCover, xpolterm, xprmterm, xplancode)values("
        sql = sql & "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        Dim cnn As New OleDbConnection(m.strConnXLDB)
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
        cmd.Parameters.AddWithValue("@xlaRate", xlaRate)
        cmd.Parameters.AddWithValue("@xlaAmount", xlaAmount)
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
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the group summed by SummariseCashFlowSheet / SummariseCashFlowSheetForPariwar into
    ''' cashflowsheetSUMMARY, with the group's tax figures from COMBOIncomeTaxSaving and
    ''' COMBONetAnnualisedPremiumAfterTax.
    ''' </summary>
    Private Sub WriteSummary()
        Dim sql As String = "insert into cashflowsheetSUMMARY (xYear, xAge, xNaturalRiskCover, xAccidentRiskCover, xAnnualisedPremium, xTaxSaved, xAnnualisedPremiumPT, xSVamount, xLoanAmount, xSBMatAmount) values (?,?,?,?,?,?,?,?,?,?)"
        Dim cnn As New OleDbConnection(m.strConnXLDB)
        If cnn.State = ConnectionState.Closed Then cnn.Open()
        Dim cmd As New OleDbCommand(sql, cnn)
        cmd.Parameters.AddWithValue("@xYear", savedxyear)
        cmd.Parameters.AddWithValue("@xAge", SavedXage)
        cmd.Parameters.AddWithValue("@xNaturalRiskCover", savedxNaturalRiskCover)
        cmd.Parameters.AddWithValue("@xAccidentRiskCover", savedxAccidentRiskCover)
        cmd.Parameters.AddWithValue("@xAnnualisedPremium", savedxAnnualisedPremium)
        cmd.Parameters.AddWithValue("@xTaxSaved", COMBOIncomeTaxSaving)
        cmd.Parameters.AddWithValue("@xAnnualisedPremiumPT", COMBONetAnnualisedPremiumAfterTax)
        cmd.Parameters.AddWithValue("@xSVamount", savedxSVamount)
        cmd.Parameters.AddWithValue("@xLoanAmount", savedxLoanAmount)
        cmd.Parameters.AddWithValue("@xSBMatAmount", savedxMatSBamount)
        cmd.ExecuteNonQuery()
        cnn.Close()
        cnn.Dispose()
        cmd.Dispose()
    End Sub

    ''' <summary>Adds one bar (title and value) of the totals chart to graphtable.</summary>
    Private Sub CreateGraphTable(ByVal RecordTitle As String, ByVal RecordTitleValue As Double)
        Dim cnn As New OleDbConnection(m.strConnXLDB)
        If cnn.State = ConnectionState.Closed Then cnn.Open()
        Dim cmd As New OleDbCommand("insert into graphtable (RecordTitle, RecordTitleValue) values (?,?)", cnn)
        cmd.Parameters.AddWithValue("@RecordTitle", If(RecordTitle, ""))
        cmd.Parameters.AddWithValue("@RecordTitleValue", RecordTitleValue)
        cmd.ExecuteNonQuery()
        cnn.Close()
        cnn.Dispose()
        cmd.Dispose()
    End Sub

End Class
