Imports System.Data.OleDb

''' <summary>
''' The presentations made so far (inputtoPresentation), one row per input: name, plan, term, sum
''' assured and CSR number. The names may be corrected in the grid; GeneratePresentation copies
''' them by CSR number into packagecompoParivar.
''' </summary>
Public Class PresentationsMade

    Private Sub PresentationsMade_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DVto.Rows.Clear()
        Dim cn As New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDbCommand("select Name, PlanCode, PolicyTerm, BaseSumAssured, CSRNo from inputtoPresentation order by CSRNo", cn)
        Dim rs As OleDbDataReader = cmd.ExecuteReader()
        While rs.Read()
            DVto.Rows.Add(Common.Null(rs("Name")), Common.Null(rs("PlanCode")), Common.Null(rs("PolicyTerm")), Common.Null(rs("BaseSumAssured")), rs("CSRNo"))
        End While
        ' GeneratePresentation reads the rows up to RowCount - 3, so one blank row follows the
        ' list (the grid's new-row line is the other).
        DVto.Rows.Add()
        rs.Close()
        rs = Nothing
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
End Class
