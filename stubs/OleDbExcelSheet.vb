' Stand-in for the ACE 12.0 OLE DB engine's Excel driver behind System.Data.OleDb: SELECT * FROM [Sheet1$]
' on a workbook connection (ImportExel) gives the sheet as a table, read with ExcelDataReader. As with ACE,
' HDR=Yes (the default) takes the first row as the column names (F1, F2 ... where blank), and a column
' holding values of more than one kind is read as text (IMEX=1).
Imports System.IO
Imports System.Text.RegularExpressions
Imports ExcelDataReader

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class OleDbExcelSheet

        Private Sub New()
        End Sub

        Friend Shared Function Read(ByVal path As String, ByVal properties As String, ByVal sql As String) As DataTable
            Dim sheet As String = Regex.Match(sql, "\[([^\]]*?)\$?\]").Groups(1).Value
            Dim header As Boolean = Not Regex.IsMatch(properties, "HDR\s*=\s*No", RegexOptions.IgnoreCase)
            Using stream As FileStream = File.Open(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
                  reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                Do
                    If String.Equals(reader.Name, sheet, StringComparison.OrdinalIgnoreCase) Then Return Table(reader, header)
                Loop While reader.NextResult()
            End Using
            Throw New OleDbException("The Microsoft Access database engine could not find the object '" & sheet & "$'.")
        End Function

        Private Shared Function Table(ByVal reader As IExcelDataReader, ByVal header As Boolean) As DataTable
            Dim rows As New List(Of Object())
            While reader.Read()
                rows.Add((From i In Enumerable.Range(0, reader.FieldCount) Select reader.GetValue(i)).ToArray())
            End While
            Dim result As New DataTable(reader.Name & "$")
            Dim names() As Object = If(header AndAlso rows.Count > 0, rows(0), New Object(reader.FieldCount - 1) {})
            If header AndAlso rows.Count > 0 Then rows.RemoveAt(0)
            For i As Integer = 0 To reader.FieldCount - 1
                Dim column As Integer = i
                Dim kinds As List(Of Type) = (From r In rows Where r(column) IsNot Nothing Select kind = r(column).GetType()).Distinct().ToList()
                Dim name As String = If(names(i) Is Nothing OrElse CStr(names(i)).Trim() = "", "F" & (i + 1), CStr(names(i)))
                If result.Columns.Contains(name) Then name = "F" & (i + 1)
                result.Columns.Add(name, If(kinds.Count = 1, kinds(0), GetType(String)))
            Next
            For Each r As Object() In rows
                result.Rows.Add((From c In r Select If(c, DBNull.Value)).ToArray())
            Next
            Return result
        End Function
    End Class

End Namespace
