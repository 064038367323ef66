Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ' ULIP plans 802 and 811: the fund projection of the NOT_ULIP routine, written year by year to
    ' CashFlowSheetULIP (itisULIP makes WriteLineInCashFlowENDNONULIP802 write there). The
    ' NOT_ULIP routine that runs next writes the CashFlowSheet rows.
    Private Sub GSF_802S_ULIP(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        itisULIP = True
        GSF_802S_NOT_ULIP(psrno1, psrno2, csrno)
        EndULIPsheet(psrno1, psrno2, csrno)
    End Sub

    Private Sub GSF_802R_ULIP(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        itisULIP = True
        GSF_802R_NOT_ULIP(psrno1, psrno2, csrno)
        EndULIPsheet(psrno1, psrno2, csrno)
    End Sub

    Private Sub GSF_811_ULIP(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        itisULIP = True
        GSF_811_NOT_ULIP(psrno1, psrno2, csrno)
        EndULIPsheet(psrno1, psrno2, csrno)
    End Sub

    ''' <summary>
    ''' Ends a ULIP pass: the maturity row the NOT_ULIP routine inserted into CashFlowSheet is taken
    ''' out again, since the NOT_ULIP routine writes it once more on its own run.
    ''' </summary>
    Private Sub EndULIPsheet(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        itisULIP = False
        Dim cnn As New OleDbConnection(m.strConnXLDB)
        If cnn.State = ConnectionState.Closed Then cnn.Open()
        Dim cmd As New OleDbCommand("delete from CashFlowSheet where xpsr1=? and xpsr2=? and xcsrno=?", cnn)
        cmd.Parameters.AddWithValue("@xpsr1", If(psrno1, ""))
        cmd.Parameters.AddWithValue("@xpsr2", If(psrno2, ""))
        cmd.Parameters.AddWithValue("@xcsrno", csrno)
        cmd.ExecuteNonQuery()
        cnn.Close()
        cnn.Dispose()
        cmd.Dispose()
    End Sub

End Class
