Imports System.Data.OleDb

''' <summary>
''' Mainpr's "Existing Question" button: lists the saved inputs (inputtoPresentation), filtered by
''' the start of the name, and loads the one double-clicked back into Mainpr.
''' </summary>
Public Class Search

    Private Sub Search_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillList()
    End Sub

    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        FillList()
    End Sub

    Private Sub FillList()
        DataGridView1.Rows.Clear()
        Dim cn As New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("select CSRNo, PSRNo1, PSRNo2, Name, PlanCode, PolicyTerm, BaseSumAssured from inputtoPresentation where Name like ? order by CSRNo", cn)
        cmd.Parameters.AddWithValue("?", txtName.Text & "%")
        Dim rs As OleDbDataReader = cmd.ExecuteReader()
        While rs.Read()
            DataGridView1.Rows.Add(rs("CSRNo"), Common.Null(rs("PSRNo1")), Common.Null(rs("PSRNo2")), Common.Null(rs("Name")), Common.Null(rs("PlanCode")), Common.Null(rs("PolicyTerm")), Common.Null(rs("BaseSumAssured")))
        End While
        rs.Close()
        rs = Nothing
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        m.CSRNO = CInt(DataGridView1(0, e.RowIndex).Value)
        m.PSRNo1 = DataGridView1(1, e.RowIndex).Value
        m.PSRNo2 = DataGridView1(2, e.RowIndex).Value
        m.transferdatatoform3forcalculator()
        Me.Close()
    End Sub
End Class
