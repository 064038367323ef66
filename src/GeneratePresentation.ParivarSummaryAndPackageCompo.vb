' Rolls the cashflowsheet rows up into one summary row per year, then totals the summary table
' into grand totals and risk-cover ranges. It also rebuilds packagecompoParivar from
' packagecompocombos and stamps names onto it from the PresentationsMade grid. A further routine
' fills empty columns of packagecompocombos with zero and builds its xppp code. The saved* fields
' are shared state: they hold the open year's running totals between the reader loop and
' WriteSummary. The COMBO fields must be set before each WriteSummary call. SummariseTheSummary
' reads cashflowsheetSUMMARY only after the last WriteSummary call.
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works as a control break over rows ordered by xyear, so all rows of one year arrive
    ''' together. The saved fields hold the open year, and WriteSummary is called on each year
    ''' change and once more after the loop for the final year.
    ''' </summary>
    Private Sub SummariseCashFlowSheetForPariwar()
        'This procedure sums up the cashflowsheet of the market strategy
        'in a summary form accumulating same variables for each year which
        'are being compared into a single row
        Dim CashFlow As New System.Data.OleDb.OleDbCommand
        Dim CashFlowConnection As New System.Data.OleDb.OleDbConnection
        Dim DBReader As System.Data.OleDb.OleDbDataReader
        Dim strSQLCashFlow As String = "select * from cashflowsheet order by xyear "
        Dim a As New System.Data.OleDb.OleDbConnection(m.strConnXLDB)
        Dim b As New System.Data.OleDb.OleDbCommand
        Dim rdr As System.Data.OleDb.OleDbDataReader
        Dim Multiplier As Double
        If a.State = ConnectionState.Closed Then a.Open()
        rdr = New System.Data.OleDb.OleDbCommand(strSQLCashFlow, a).ExecuteReader

        ' -1 marks that no year is open yet. With an empty table the loop never runs, yet
        ' WriteSummary is still called at the end with the saved fields as they stood.
        savedxyear = -1
        Do While rdr.Read
            If savedxyear = -1 Then    'First Record
                ' SavedXage and savedxMultiplier are assigned only in this branch, so every later
                ' year group keeps the first row's values.
                SavedXage = rdr("xage")
                savedxpsr1 = rdr("xpsr1")
                savedxpsr2 = rdr("xpsr2")
                savedxcsrno = rdr("xcsrno")
                savedxyear = rdr("xYear")
                savedxSA = rdr("xsa")
                savedxMultiplier = rdr("xsamultiplier")
                savedxBonusRate = rdr("xBonusRate")
                savedxBonusAmount = rdr("xBonusAmount")
                savedxFabRate = rdr("xFABrate")
                savedxFabAmount = rdr("xfabamount")
                savedxLAamount = rdr("xLAamount")
                savedxaccsa = rdr("xaccsa")
                savedxtrsa = rdr("xtrsa")
                savedxcirsa = rdr("xcirsa")
                savedxAnnualisedPremium = rdr("xannualisedpremium")
                savedxTaxSaved = rdr("xtaxsaved")
                savedxAnnualisedPremiumPT = Val(rdr("xannualisedpremiumPT"))
                savedxSVamount = rdr("xsvamount")
                savedxLoanAmount = rdr("xloanamount")
                savedxMatSBamount = rdr("xsbmatamount")
                savedxNaturalRiskCover = (rdr("xNaturalRiskCover"))
                savedxAccidentRiskCover = (rdr("xAccidentRiskCover"))

                Multiplier = 1
            Else
                ' The finished year's tax figures are settled here, before the saved fields are
                ' overwritten with the new row.
                If savedxyear <> rdr("xyear") Then    'Year has changed
                    ' Without a multi or Parivar plan, the tax saving is recomputed from the
                    ' combined premium, capped at 100000. For example, premium 150000 with
                    ' TaxSlabSaved 30 gives taxable 100000, saving 30000 and net 120000.
                    If m.MultiBit = "N" Or Not m.ParivarPlanBit = True Then
                        COMBOIncomeTaxSaving = 0
                        COMBONetAnnualisedPremiumAfterTax = 0
                        ' A zero or negative premium leaves both values at 0.
                        If savedxAnnualisedPremium > 0 Then
                            Dim taxableamount As Double
                            taxableamount = savedxAnnualisedPremium
                            If taxableamount > 100000 Then
                                taxableamount = 100000
                            End If
                            COMBOIncomeTaxSaving = Math.Round(taxableamount * m.TaxSlabSaved / 100)
                            COMBONetAnnualisedPremiumAfterTax = Math.Round(savedxAnnualisedPremium - COMBOIncomeTaxSaving)
                        End If
                    Else
                        ' savedxTaxSaved is not added to in the same-year branch, so this is the
                        ' group's first-row value. savedxAnnualisedPremiumPT, by contrast, is the
                        ' sum over the group.
                        COMBOIncomeTaxSaving = savedxTaxSaved
                        COMBONetAnnualisedPremiumAfterTax = savedxAnnualisedPremiumPT
                    End If

                    ' WriteSummary reads the saved and COMBO fields, so it must run before they
                    ' are reset from the current row.
                    WriteSummary()
                    savedxpsr1 = rdr("xpsr1")
                    savedxpsr2 = rdr("xpsr2")
                    savedxyear = rdr("xYear")
                    savedxcsrno = rdr("xcsrno")
                    savedxSA = rdr("xsa")
                    savedxBonusRate = rdr("xBonusRate")

                    savedxBonusAmount = rdr("xBonusAmount")
                    savedxFabRate = rdr("xFABrate")
                    savedxFabAmount = rdr("xfabamount")
                    savedxLAamount = rdr("xLAamount")
                    savedxaccsa = rdr("xaccsa")
                    savedxtrsa = rdr("xtrsa")
                    savedxcirsa = rdr("xcirsa")

                    savedxAnnualisedPremium = rdr("xannualisedpremium")
                    savedxTaxSaved = rdr("xtaxsaved")
                    savedxAnnualisedPremiumPT = Val(rdr("xannualisedpremiumPT"))
                    savedxSVamount = rdr("xsvamount")
                    savedxLoanAmount = rdr("xloanamount")
                    savedxMatSBamount = rdr("xsbmatamount")
                    Multiplier = 1
                    ' Null risk covers start the new group at 0 here. The first-record branch
                    ' assigns the column value directly.
                    If IsDBNull(rdr("xNaturalRiskCover")) Then
                        savedxNaturalRiskCover = 0
                    Else
                        savedxNaturalRiskCover = rdr("xNaturalRiskCover")
                    End If
                    If IsDBNull(rdr("xAccidentRiskCover")) Then
                        savedxAccidentRiskCover = 0
                    Else
                        savedxAccidentRiskCover = rdr("xAccidentRiskCover")
                    End If

                Else                                         'Year is the same
                    ' Only the amount columns are summed, through Val. The rates, psr, csrno and
                    ' tax-saved fields keep the first row of the year.
                    savedxSA = savedxSA + Val(rdr("xsa"))

                    savedxBonusAmount = savedxBonusAmount + Val(rdr("xBonusAmount"))

                    savedxFabAmount = savedxFabAmount + Val(rdr("xfabamount"))
                    savedxLAamount = savedxLAamount + Val(rdr("xLAamount"))
                    savedxaccsa = savedxaccsa + Val(rdr("xaccsa"))
                    savedxtrsa = savedxtrsa + Val(rdr("xtrsa"))
                    savedxcirsa = savedxcirsa + Val(rdr("xcirsa"))

                    savedxAnnualisedPremium = savedxAnnualisedPremium + Val(rdr("xannualisedpremium"))
                    savedxAnnualisedPremiumPT = savedxAnnualisedPremiumPT + Val(rdr("xannualisedpremiumPT"))
                    savedxSVamount = savedxSVamount + Val(rdr("xsvamount"))
                    savedxLoanAmount = savedxLoanAmount + Val(rdr("xloanamount"))
                    savedxMatSBamount = savedxMatSBamount + Val(rdr("xsbmatamount"))
                    If Not IsNothing((rdr("xNaturalRiskCover"))) Then
                        savedxNaturalRiskCover = savedxNaturalRiskCover + Val(rdr("xNaturalRiskCover"))

                    End If
                    savedxAccidentRiskCover = savedxAccidentRiskCover + Val(rdr("xAccidentRiskCover"))

                End If
            End If

        Loop
        ' Both branches zero the COMBO values, so the final year's summary is written with zero
        ' tax saving and zero net premium.
        If m.MultiBit = "N" Or Not m.ParivarPlanBit = True Then
            COMBOIncomeTaxSaving = 0
            COMBONetAnnualisedPremiumAfterTax = 0
        Else
            COMBOIncomeTaxSaving = 0
            COMBONetAnnualisedPremiumAfterTax = 0
        End If

        WriteSummary()
        a.Close()
        ' Runs after this method's connection is closed and after the final WriteSummary call.
        SummariseTheSummary()
    End Sub
    ''' <summary>
    ''' Walks every row of cashflowsheetSUMMARY. The GT* fields and PremiumBeforeTax,
    ''' PremiumAfterTax, TaxSaved and SBMat receive the same column sums. The method also tracks the
    ''' minimum and maximum of the natural and accident risk covers.
    ''' </summary>
    Private Sub SummariseTheSummary()
        GTPremium = 0
        GTTax = 0
        GTNetPremium = 0
        GTSBMAT = 0
        PremiumBeforeTax = 0
        PremiumAfterTax = 0
        TaxSaved = 0
        SBMat = 0
        Dim ChartBit As String
        ' "Y" marks the first row, which seeds min and max with its own covers even when they are
        ' zero. Later rows update the range only when their cover is above 0. For example, covers
        ' 300, 0, 500 give min 300 and max 500.
        ChartBit = "Y"
        Dim CashFlow As System.Data.OleDb.OleDbCommand
        Dim CashFlowConnection As System.Data.OleDb.OleDbConnection
        Dim DBReader As System.Data.OleDb.OleDbDataReader
        Dim strSQLCashFlow As String = "select * from cashflowsheetSUMMARY"

        CashFlowConnection = New System.Data.OleDb.OleDbConnection(m.strConnXLDB)
        If CashFlowConnection.State = ConnectionState.Closed Then CashFlowConnection.Open()
        CashFlow = New System.Data.OleDb.OleDbCommand(strSQLCashFlow, CashFlowConnection)

        DBReader = CashFlow.ExecuteReader

        Do While DBReader.Read
            GTPremium = GTPremium + DBReader("xannualisedpremium")
            GTTax = GTTax + DBReader("xtaxsaved")
            GTNetPremium = GTNetPremium + DBReader("xannualisedpremiumPT")

            GTSBMAT = GTSBMAT + DBReader("XsbMATamount")
            PremiumBeforeTax = PremiumBeforeTax + DBReader("xAnnualisedPremium")

            PremiumAfterTax = PremiumAfterTax + DBReader("xannualisedpremiumPT")
            TaxSaved = TaxSaved + DBReader("xtaxsaved")
            SBMat = SBMat + DBReader("xsbmatamount")
            If ChartBit <> "Y" Then

                If DBReader("xnaturalriskcover") > 0 Then
                    If Me.MinNRC > DBReader("xnaturalriskcover") Then Me.MinNRC = DBReader("xnaturalriskcover")
                    If Me.MaxNRC < DBReader("xnaturalriskcover") Then Me.MaxNRC = DBReader("xnaturalriskcover")

                End If
                If DBReader("xaccidentriskcover") > 0 Then
                    If Me.MinARC > DBReader("xaccidentriskcover") Then Me.MinARC = DBReader("xaccidentriskcover")
                    If Me.Maxarc < DBReader("xaccidentriskcover") Then Me.Maxarc = DBReader("xaccidentriskcover")

                End If
            Else
                ChartBit = "N"
                Me.MinNRC = DBReader("xNaturalRiskCover")
                Me.MaxNRC = DBReader("xNaturalRiskCover")
                Me.MinARC = DBReader("xaccidentriskcover")
                Me.Maxarc = DBReader("xaccidentriskcover")

            End If
        Loop
        ' Closed and disposed here because this method opens its own connection.
        CashFlowConnection.Close()
        CashFlowConnection.Dispose()
        CashFlowConnection = Nothing
        CashFlow.Dispose()
        CashFlow = Nothing

    End Sub
    ''' <summary>
    ''' Replaces all packagecompoParivar rows with a copy of packagecompocombos, then sets xname for
    ''' each grid row. The select * insert needs both tables to have matching column layouts.
    ''' </summary>
    Private Sub UpdateNameInPackageCompoParivar()
        Dim strSQLx As String = "delete from packagecompoParivar"

        Dim a As New System.Data.OleDb.OleDbConnection(m.strConnXLDB)

        If a.State = ConnectionState.Closed Then a.Open()
        Dim xComm As New System.Data.OleDb.OleDbCommand(strSQLx, a)
        xComm.ExecuteNonQuery()
        xComm.Dispose()
        xComm = Nothing
        strSQLx = "insert into packagecompoparivar select * from packagecompocombos"

        Dim xComm1 As New System.Data.OleDb.OleDbCommand(strSQLx, a)
        xComm1.ExecuteNonQuery()
        xComm1.Dispose()


        a.Close()
        a.Dispose()
        a = Nothing
        Dim kRow As Integer
        ' The loop runs from 0 to RowCount - 3, leaving out the grid's last two rows. For example,
        ' 6 rows gives k = 0 to 3.
        kRow = PresentationsMade.DVto.RowCount - 3
        Dim k As Integer = 0

        For k = 0 To kRow

            ' Column 0 supplies the name and column 4 the csr number. Column 4 is converted to
            ' Integer on assignment.
            Dim y As String = ((PresentationsMade.DVto.Item(0, k).Value))
            Dim x As Integer = ((PresentationsMade.DVto.Item(4, k).Value))
            updateNameinParivarCompo(x, y)
        Next
    End Sub
    ''' <summary>
    ''' Opens a fresh connection for each name, so each grid row costs one open and close.
    ''' </summary>
    Private Sub updateNameinParivarCompo(ByVal Ycsr, ByVal Yname)
        Dim strSQLx As String = "update packagecompoParivar set xname = ? where xcsrno = ?"

        Dim a As New System.Data.OleDb.OleDbConnection(m.strConnXLDB)

        If a.State = ConnectionState.Closed Then a.Open()
        Dim xComm As New System.Data.OleDb.OleDbCommand(strSQLx, a)
        ' Appending "" turns a Nothing name into an empty string before it is bound.
        Dim xNameValue As String = Yname & ""
        ' OleDb binds ? placeholders by position, so the name must be added before the csr number
        ' to match the SQL.
        xComm.Parameters.AddWithValue("?", xNameValue)
        xComm.Parameters.AddWithValue("?", Ycsr)
        xComm.ExecuteNonQuery()
        xComm.Dispose()
        xComm = Nothing
        a.Close()
        a.Dispose()
        a = Nothing
    End Sub

    Private Sub UpdatePackageCompoCombosWithZeros()
        ' ReDim discards the shared array's earlier contents. Only slots 1 to 15 are filled and
        ' used below.
        ReDim FieldName(101)

        FieldName(1) = "xbasesa"
        FieldName(2) = "xbaseprm"
        FieldName(3) = "xaccsa"
        FieldName(4) = "xaccprm"
        FieldName(5) = "xtrsa"
        FieldName(6) = "xtrprm"
        FieldName(7) = "xcirsa"
        FieldName(8) = "xcirprm"
        FieldName(9) = "xpwbprm"
        FieldName(10) = "xtotalprm"
        FieldName(11) = "xsingleprmbase"
        FieldName(12) = "xsingleprmacc"
        FieldName(13) = "xsingleprmtr"
        FieldName(14) = "xsingleprmcir"
        FieldName(15) = "xtotalsingleprm"
        Dim k As Integer = 0
        ' k is incremented before use, so the loop covers indices 1 through 15 and never slot 0.
        Do While k < 15
            k = k + 1
            ' The column name is concatenated from the fixed list above. isnull() is the Access
            ' SQL test, so only null cells become 0 and existing values stay unchanged.
            Dim strsql As String = "Update  packagecompocombos set " & FieldName(k) & " = 0  where  isnull(" & FieldName(k) & ")"
            ' Each column update opens and closes its own connection.
            Dim a As New System.Data.OleDb.OleDbConnection(m.strConnXLDB)
            If a.State = ConnectionState.Closed Then a.Open()
            Dim Comm As New System.Data.OleDb.OleDbCommand(strsql, a)
            Comm.ExecuteNonQuery()
            a.Close()
            a.Dispose()
            a = Nothing
            Comm.Dispose()
            Comm = Nothing
        Loop
        ' Builds the composite code with Access string concatenation. For example, plan 814, term
        ' 20 and PPT 20 give "814-20-20".
        Dim strSQLPPP As String = "update packagecompocombos set xppp =  xPlanCode & '-' & xPolterm & '-' & xPPT"
        Dim b As New System.Data.OleDb.OleDbConnection(m.strConnXLDB)
        If b.State = ConnectionState.Closed Then b.Open()
        Dim Comm1 As New System.Data.OleDb.OleDbCommand(strSQLPPP, b)
        Comm1.ExecuteNonQuery()
        b.Close()
        b.Dispose()
        b = Nothing
        Comm1.Dispose()
        Comm1 = Nothing
    End Sub
End Class
