Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ' Cash-flow routines for the plan codes GenCashFlow dispatches to that have no routine of their
    ' own. Each one runs the routine of the plan family it belongs to (the families as Mainpr
    ' groups them), which reads the same inputtoPresentation row and writes the same CashFlowSheet
    ' rows.

    ' Endowment plans 103 and 149 (grouped with 14/88/90/91/133 in Mainpr).
    Private Sub GSF_103(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW(psrno1, psrno2, csrno)
    End Sub

    Private Sub GSF_ENDOW149(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW(psrno1, psrno2, csrno)
    End Sub

    ' Plan 815 is priced with 814 (Mainpr treats 814/815 alike).
    Private Sub GSF_ENDOW815(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW814(psrno1, psrno2, csrno)
    End Sub

    ' Single-premium plans 817 and 818 (the SGL816/817/818 family of AllCal).
    Private Sub GSF_817(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_816(psrno1, psrno2, csrno)
    End Sub

    Private Sub GSF_ENDOW818(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_816(psrno1, psrno2, csrno)
    End Sub

    ' Regular-premium forms of 102, 136 and 178: endowment with the projected bonus rate.
    Private Sub GSF_102R(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW(psrno1, psrno2, csrno)
    End Sub

    Private Sub GSF_136R(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW(psrno1, psrno2, csrno)
    End Sub

    Private Sub GSF_178RP(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW(psrno1, psrno2, csrno)
    End Sub

    ' Single-premium forms of 102, 136, 159 and 178: premium in year 1 only.
    Private Sub GSF_102S(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW162S(psrno1, psrno2, csrno)
    End Sub

    Private Sub GSF_136S(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW162S(psrno1, psrno2, csrno)
    End Sub

    Private Sub GSF_159S(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW162S(psrno1, psrno2, csrno)
    End Sub

    Private Sub GSF_178SP(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW162S(psrno1, psrno2, csrno)
    End Sub

    ' Loyalty-addition endowments 171 and 175 (LA offered in Mainpr like 165).
    Private Sub GSF_171(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW165(psrno1, psrno2, csrno)
    End Sub

    Private Sub GSF_175(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_ENDOW165(psrno1, psrno2, csrno)
    End Sub

    ' Variable-life plans 805 and 806: premiums grow at the projected additional interest, as in 807.
    Private Sub GSF_805_VARLIFE(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_807(psrno1, psrno2, csrno)
    End Sub

    Private Sub GSF_806_VARLIFE(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_807(psrno1, psrno2, csrno)
    End Sub

    ' Plan 812 in a regular mode: same pension illustration as the single-premium form.
    Private Sub GSF_812_R(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        GSF_812_S(psrno1, psrno2, csrno)
    End Sub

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
