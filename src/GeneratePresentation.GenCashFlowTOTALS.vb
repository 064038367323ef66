' Rebuilds the cash-flow totals and the graph data for one combination of PSRNO1, PSRNO2 and
' CSRNO. GenCashFlowTOTALS first empties cashflowsheetTOTALS and graphtable. It then sums the
' premium, tax and maturity columns of the matching cashflowsheet rows and tracks the bounds of
' natural and accident risk cover. It writes one totals row and passes six labelled values to
' CreateGraphTable. The running totals and bounds are class fields that are added to here but
' never reset, so they start from whatever they held before the call.
Imports System.Data
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GenCashFlowTOTALS(PSRNO1, PSRNO2, CSRNO)
        Dim sqlstring As String
        ' Both deletes have no WHERE, so every earlier row in the two tables is removed, not just
        ' rows for these keys.
        sqlstring = "delete from cashflowsheetTOTALS"
        Dim Str As String
        Dim contnormal As New OleDbConnection(m.strConnXLDB)
        If contnormal.State = ConnectionState.Closed Then contnormal.Open()
        Dim cmdnormal As New OleDbCommand(sqlstring, contnormal)
        cmdnormal.ExecuteNonQuery()
        contnormal.Close()

        sqlstring = "delete from graphtable"
        Dim contnormal1 As New OleDbConnection(m.strConnXLDB)
        If contnormal1.State = ConnectionState.Closed Then contnormal1.Open()
        Dim cmdnormal1 As New OleDbCommand(sqlstring, contnormal1)
        cmdnormal1.ExecuteNonQuery()
        contnormal1.Close()


        Dim Sqlstring4 As String
        ' This flag marks the first row read, which seeds all four bounds directly, even when its
        ' cover is zero or negative.
        Dim xnatcovflag = "Y"
        Sqlstring4 = "SELECT * FROM   cashflowsheet WHERE xpsr1=? and xpsr2 =? and xcsrno=?"

        Dim conn4 As New OleDb.OleDbConnection(m.strConnXLDB)
        If conn4.State = ConnectionState.Closed Then
            conn4.Open()
        End If
        Dim cmd4 As New OleDbCommand(Sqlstring4, conn4)
        ' OleDb parameters are positional, so they must be added in the order of the placeholders:
        ' xpsr1, xpsr2, xcsrno.
        cmd4.Parameters.AddWithValue("?", Convert.ToString(PSRNO1))
        cmd4.Parameters.AddWithValue("?", Convert.ToString(PSRNO2))
        cmd4.Parameters.AddWithValue("?", CSRNO)
        Dim dbrecord4 As OleDbDataReader = cmd4.ExecuteReader
        Do While dbrecord4.Read()
            PremiumBeforeTax = PremiumBeforeTax + (dbrecord4("xAnnualisedPremium"))
            PremiumAfterTax = PremiumAfterTax + (dbrecord4("xannualisedpremiumPT"))
            TaxSaved = TaxSaved + (dbrecord4("xtaxsaved"))
            SBMat = SBMat + (dbrecord4("xsbmatamount"))

            If xnatcovflag = "Y" Then
                xnatcovflag = "N"
                MinNRC = dbrecord4("xNaturalRiskCover")
                MaxNRC = dbrecord4("xNaturalRiskCover")
                MinARC = dbrecord4("xaccidentriskcover")
                Maxarc = dbrecord4("xaccidentriskcover")

            Else

                ' After the first row, only positive cover changes the bounds, and a minimum at
                ' zero or below is replaced by the next positive value. Example: covers 0, 5000,
                ' 3000 give MinNRC 3000 and MaxNRC 5000.
                If dbrecord4("xnaturalriskcover") > 0 Then
                    If MinNRC <= 0 OrElse MinNRC > dbrecord4("xnaturalriskcover") Then MinNRC = dbrecord4("xnaturalriskcover")
                    If MaxNRC < dbrecord4("xnaturalriskcover") Then MaxNRC = dbrecord4("xnaturalriskcover")
                End If

                If dbrecord4("xaccidentriskcover") > 0 Then
                    If MinARC <= 0 OrElse MinARC > dbrecord4("xaccidentriskcover") Then MinARC = dbrecord4("xaccidentriskcover")
                    If Maxarc < dbrecord4("xaccidentriskcover") Then Maxarc = dbrecord4("xaccidentriskcover")
                End If
            End If
        Loop

        conn4.Close()
        Str = "insert into cashflowsheetTOTALS (xpsr1, xpsr2, xcsrno, xannualisedpremium, xtaxsaved, xannualisedpremiumPT,xsbmatamount,xminNRC, xMAxNRC, xminARC, xMaxARC) values (?,?,?,?,?,?,?,?,?,?,?)"
        Dim contnormal4 As New OleDbConnection(m.strConnXLDB)
        If contnormal4.State = ConnectionState.Open Then contnormal4.Close()
        contnormal4.Open()
        Dim cmdnormal4 As New OleDbCommand(Str, contnormal4)
        ' These values follow the column list, so TaxSaved is added before PremiumAfterTax even
        ' though the loop sums them in the other order.
        cmdnormal4.Parameters.AddWithValue("?", Convert.ToString(PSRNO1))
        cmdnormal4.Parameters.AddWithValue("?", Convert.ToString(PSRNO2))
        cmdnormal4.Parameters.AddWithValue("?", CSRNO)
        cmdnormal4.Parameters.AddWithValue("?", PremiumBeforeTax)
        cmdnormal4.Parameters.AddWithValue("?", TaxSaved)
        cmdnormal4.Parameters.AddWithValue("?", PremiumAfterTax)
        cmdnormal4.Parameters.AddWithValue("?", SBMat)
        cmdnormal4.Parameters.AddWithValue("?", MinNRC)
        cmdnormal4.Parameters.AddWithValue("?", MaxNRC)
        cmdnormal4.Parameters.AddWithValue("?", MinARC)
        cmdnormal4.Parameters.AddWithValue("?", Maxarc)
        cmdnormal4.ExecuteNonQuery()
        contnormal4.Close()

        ' Titles and values are paired by index. The numeric prefixes set the display order, so
        ' SB/Maturity at index 5 is labelled 4. The risk-cover entries use the maxima, not the
        ' minima.
        Dim RecordTitle(5) As String
        Dim RecordTitleValue(5) As Double
        RecordTitle(0) = "1.Premium Before Tax"
        RecordTitle(1) = "2.Tax Saved"
        RecordTitle(2) = "3.Premium After Tax"
        RecordTitle(3) = "5.Natural Risk Cover"
        RecordTitle(4) = "6.Accident Risk Cover"
        RecordTitle(5) = "4.SB/Maturity Recd."

        RecordTitleValue(0) = PremiumBeforeTax
        RecordTitleValue(1) = TaxSaved
        RecordTitleValue(2) = PremiumAfterTax
        RecordTitleValue(3) = MaxNRC
        RecordTitleValue(4) = Maxarc
        RecordTitleValue(5) = SBMat

        ' CreateGraphTable receives each title with its value, six calls in all.
        For a = 0 To 5
            CreateGraphTable(RecordTitle(a), RecordTitleValue(a))
        Next
    End Sub

    Private Sub Generateoutput_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        ' Double-clicking the form maximizes it, and nothing here restores the earlier size.
        WindowState = FormWindowState.Maximized
    End Sub

End Class
