''' <summary>
''' Form code that writes per-year benefit summary rows into HPP902HealthBenefitsTableMerged and can
''' delete every row there. writesummary and emptyMergedFile each open their own OleDb connection
''' from m.strConnXLDB and close it before returning, so they share no open connection between
''' calls.
''' </summary>
Public Class ShowHPPBenefitsChart
    Private DR As Integer

    Private Sub RByearwise_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RByearwise.CheckedChanged

    End Sub
    Private Sub ShowHPPBenefitsChart_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub writesummary(ByVal tcsrno, ByVal Tyear, ByVal Tidbamount, ByVal Tmsbamount, ByVal Tidbpremium, ByVal Tmsbpremium)
        ' OleDb binds the ? placeholders by position, not by name, so the parameters below must be
        ' added in the same order as this column list.
        Dim sqlj As String = "insert into HPP902HealthBenefitsTableMerged (csrno, memberyear, memberidbamount, membermsbamount, memberidbpremium, membermsbpremium,totalpremium)" & "values("
        sqlj = sqlj & "?,?,?,?,?,?,?" & ")"

        Dim summaryadd As New OleDb.OleDbConnection(m.strConnXLDB)
        Dim addPrintsummary As New OleDb.OleDbCommand(sqlj, summaryadd)
        Try
        If summaryadd.State = ConnectionState.Closed Then summaryadd.Open()
        addPrintsummary.Parameters.AddWithValue("@csrno", tcsrno)
        addPrintsummary.Parameters.AddWithValue("@memberyear", Tyear)
        addPrintsummary.Parameters.AddWithValue("@memberidbamount", Tidbamount)
        addPrintsummary.Parameters.AddWithValue("@membermsbamount", Tmsbamount)
        addPrintsummary.Parameters.AddWithValue("@memberidbpremium", Tidbpremium)
        addPrintsummary.Parameters.AddWithValue("@membermsbpremium", Tmsbpremium)
        ' The total is computed here rather than passed in, e.g. premiums 150 and 50 store 200;
        ' because the arguments are untyped, + acts on their runtime types.
        addPrintsummary.Parameters.AddWithValue("@totalpremium", Tidbpremium + Tmsbpremium)
        addPrintsummary.ExecuteNonQuery()
        Finally
        addPrintsummary.Dispose()
        addPrintsummary = Nothing
        summaryadd.Close()
        summaryadd.Dispose()
        summaryadd = Nothing
        End Try
    End Sub


    Private Sub GenerateMergedTable()
    End Sub
    Private Sub emptyMergedFile()
        ' No WHERE clause, so this removes all rows from the table.
        Dim sqlj As String = "delete from HPP902HealthBenefitsTableMerged"

        Dim summaryadd As New OleDb.OleDbConnection(m.strConnXLDB)
        If summaryadd.State = ConnectionState.Closed Then summaryadd.Open()
        Dim addPrintsummary As New OleDb.OleDbCommand(sqlj, summaryadd)
        addPrintsummary.ExecuteNonQuery()
        addPrintsummary.Dispose()
        addPrintsummary = Nothing
        summaryadd.Close()
        summaryadd.Dispose()
        summaryadd = Nothing
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Me.Close()
    End Sub
End Class
