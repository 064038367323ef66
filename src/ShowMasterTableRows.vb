' Reads every row of two tables from an Access database beside the executable into one DataSet,
' then shows the first two columns of each row in a message box, customer table first and then
' policy table. One adapter and one connection serve both queries, and the Finally block releases
' them whether loading or display fails.
Imports System.Data.OleDb
Public Class ShowMasterTableRows

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim XLDataSet As New DataSet
        Dim XLConnection As OleDbConnection
        Dim XLConstr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;Jet OLEDB:Database Password=<database-password>"
        Dim query1, query2 As String
        Dim XLDataAdapter As OleDbDataAdapter = Nothing
        Dim i As Integer

        query1 = "select * From NewCustomarMaster"
        query2 = "select * From NewPolicyMaster"

        XLConnection = New OleDbConnection(XLConstr)

        Try
            XLConnection.Open()

            XLDataAdapter = New OleDbDataAdapter(query1, XLConnection)
            XLDataAdapter.Fill(XLDataSet, "First Table")
            ' Only the query text changes, and the second Fill adds a separate table, so Tables(0)
            ' and Tables(1) hold the results in query order.
            XLDataAdapter.SelectCommand.CommandText = query2
            XLDataAdapter.Fill(XLDataSet, "Second Table")

            XLDataAdapter.Dispose()
            XLConnection.Close()

            For i = 0 To XLDataSet.Tables(0).Rows.Count - 1
                MsgBox(XLDataSet.Tables(0).Rows(i)(0) & "  --  " & XLDataSet.Tables(0).Rows(i)(1))
            Next

            For i = 0 To XLDataSet.Tables(1).Rows.Count - 1
                MsgBox(XLDataSet.Tables(1).Rows(i)(0) & "  --  " & XLDataSet.Tables(1).Rows(i)(1))
            Next
        Catch ex As Exception
            ' Any failure shows its own error message, including a table with fewer than two columns.
            MsgBox(ex.Message)
        Finally
            If XLDataAdapter IsNot Nothing Then XLDataAdapter.Dispose()
            XLConnection.Close()
        End Try

    End Sub
End Class
