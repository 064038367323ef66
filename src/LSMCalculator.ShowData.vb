' Looks up one policy by number in NewPolicyMaster and fills a newly added D1 row with its fields,
' the txttoday text and StatusCode. RN is the shared row index advanced on every call, and the
' reader, command and connection are released in Finally even when a step throws.
Imports System.Data.OleDb
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    Private Sub ShowData(ByVal xpol)
        Dim cntn As OleDbConnection
        Dim sqlstr As String
        Dim cm As OleDbCommand = Nothing
        Dim DR As OleDbDataReader = Nothing
        Dim cellM As DataGridViewCell
        ' The row is added and RN advanced even when no policy matches, which leaves that row
        ' empty.
        RN = RN + 1
        D1.RowCount = D1.RowCount + 1
        sqlstr = "select * from NewPolicyMaster where PolicyNumber=?"
        cntn = New OleDbConnection(Module8.u.strConnAgent)
        Try
        If cntn.State = ConnectionState.Closed Then cntn.Open()
        cm = New OleDbCommand(sqlstr, cntn)
        ' Joining with "" turns xpol into a string, so a Nothing xpol is sent as an empty value.
        cm.Parameters.AddWithValue("@PolicyNumber", "" & xpol)
        DR = cm.ExecuteReader
        ' Only the first matching row is used.
        DR.Read()
        If DR.HasRows Then
            D1.Item(1, RN).Value = DR.Item("PolicyNumber")
            ' For example, PolCode 14, AccTerm 20 and Term 25 give "14-20-25".
            D1.Item(2, RN).Value = DR.Item("PolCode") & "-" & DR.Item("AccTerm") & "-" & DR.Item("Term")
            D1.Item(3, RN).Value = DR.Item("SumAssured")
            D1.Item(4, RN).Value = CStr(DR.Item("DOC"))
            D1.Item(5, RN).Value = CStr(DR.Item("FUP"))
            D1.Item(6, RN).Value = DR.Item("NewVastedbonus")
            cellM = D1.Item(8, RN)
            ' Math.Round defaults to banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
            cellM.Value = Math.Round(DR.Item("NewSurrenderValue"))

            cellM = D1.Item(7, RN)
            cellM.Value = Math.Round(DR.Item("NewSurrenderFactor"))

            D1.Item(9, RN).Value = DR.Item("NewLoanValue")
            D1.Item(10, RN).Value = DR.Item("NewMaturityValue")
            D1.Item(11, RN).Value = txttoday.Text
            D1.Item(12, RN).Value = StatusCode

            ' Only the first character of Mode is kept.
            D1.Item(13, RN).Value = Mid(DR.Item("Mode"), 1, 1)

        End If
        Finally
        ' These Nothing checks let cleanup run when opening the connection or building the command
        ' fails.
        If DR IsNot Nothing Then DR.Close()
        If cm IsNot Nothing Then cm.Dispose() : cm = Nothing
        cntn.Close() : cntn.Dispose() : cntn = Nothing
        End Try

    End Sub
End Class
