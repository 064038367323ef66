' Stand-in for the Jet 4.0 OLE DB engine behind System.Data.OleDb (its SQL dialect): the program's Jet SQL
' as SQLite runs it. Only what Jet accepts and SQLite doesn't is rewritten; the rest goes as it is. The
' VBA functions Jet lets SQL call (Mid, Left, UCase, Val, CStr, IsNull ...) are given to SQLite from the
' VB runtime. Text compares without regard to case through the columns' COLLATE NOCASE (PerfectNDB.sql).
Imports System.Data.SQLite
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbJetSql

        Private Sub New()
        End Sub

        ' A bracketed group with the brackets nested in it.
        Private Const Group As String = "\((?>[^()]+|\((?<d>)|\)(?<-d>))*(?(d)(?!))\)"
        ' One side of Jet's "&": a set-aside literal ('0'), a name or function call, or a bracketed group.
        Private Const Operand As String = "(?:'\d+'|[\w.]+(?:" & Group & ")?|" & Group & ")"
        Private Const Ic As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

        ''' <summary>The statement Jet would run, as SQLite runs it. The engine is asked for a table's columns
        ''' where Jet matches them by name (INSERT INTO t SELECT * FROM s).</summary>
        Public Shared Function ToSQLite(ByVal jet As String, Optional ByVal engine As SQLiteConnection = Nothing) As String
            ' Quoted text is set aside as '0', '1' ... so nothing below touches it.
            Dim literals As New List(Of String)
            Dim sql As String = Regex.Replace(If(jet, ""), "'(?:[^']|'')*'",
                                              Function(m)
                                                  literals.Add(m.Value)
                                                  Return "'" & (literals.Count - 1) & "'"
                                              End Function)

            ' DELETE * FROM t
            sql = Regex.Replace(sql, "^(\s*delete)\s+\*", "$1", Ic)

            ' SELECT [DISTINCT] TOP n ... -> SELECT [DISTINCT] ... LIMIT n
            Dim top As Match = Regex.Match(sql, "^(\s*select\s+(?:distinct\s+)?)top\s+(\d+)\s", Ic)
            If top.Success Then sql = top.Groups(1).Value & sql.Substring(top.Length).TrimEnd().TrimEnd(";"c) & " LIMIT " & top.Groups(2).Value

            ' A spliced number run into the next keyword: planno=102and term=...
            sql = Regex.Replace(sql, "(?<![\w.])(\d+(?:\.\d+)?)(and|or|order|group)\b", "$1 $2", Ic)

            ' A name that starts with a digit: 802Allocation
            sql = Regex.Replace(sql, "(?<![\w.])\d+(?![eE][-+]?\d)[A-Za-z_]\w*", """$0""")

            ' a & b joins text and takes Null as "": (ifnull(a,'') || ifnull(b,''))
            sql = Regex.Replace(sql, Operand & "(?:\s*&\s*" & Operand & ")+",
                                Function(m) "(" & String.Join(" || ", From o In Regex.Matches(m.Value, Operand).Cast(Of Match)() Select If(o.Value.StartsWith("'"), o.Value, "ifnull(" & o.Value & ",'')")) & ")")

            ' Text cut by a function compares without regard to case, as the column it came from.
            sql = Regex.Replace(sql, "\b(?:mid|left|ucase|trim|cstr)\s*" & Group, "($0 COLLATE NOCASE)", Ic)

            ' Jet compares text with a number as numbers (mid(CusDOB,4,2)&mid(CusDOB,1,2) >= 1201); SQLite puts any
            ' text above any number. A bare number compared is made NUMERIC, so the text it meets is read as a number.
            sql = Regex.Replace(sql, "(?<=[=<>]\s*)-?\d+(?:\.\d+)?(?![\w.'""]|\s*[-+*/])|(?<![\w.'""]|[-+*/]\s*)\d+(?:\.\d+)?(?=\s*[=<>])", "CAST($0 AS NUMERIC)")

            ' Left( and IsNull( are SQLite keywords: quoted, they call the functions of AddFunctions.
            sql = Regex.Replace(sql, "\b(left|isnull)\s*\(", """$1""(", Ic)

            ' UPDATE a x, b y SET x.c = ... WHERE ... -> UPDATE a AS x SET c = ... FROM b AS y WHERE ...
            Dim upd As Match = Regex.Match(sql, "^\s*update\s+(\w+)\s+(\w+)\s*,\s*(\w+)\s+(\w+)\s+set\s+(.*?)\s+where\s+(.*)$", Ic)
            If upd.Success Then
                Dim g As GroupCollection = upd.Groups
                Dim sets As String = Regex.Replace(g(5).Value, "\b" & g(2).Value & "\.(\w+)\s*=", "$1=", Ic)
                sql = "UPDATE " & g(1).Value & " AS " & g(2).Value & " SET " & sets & " FROM " & g(3).Value & " AS " & g(4).Value & " WHERE " & g(6).Value
            End If

            ' INSERT INTO t SELECT * FROM s: Jet fills t's columns of the same names.
            Dim copy As Match = Regex.Match(sql, "^\s*insert\s+into\s+(\w+)(?=\s+select\s+\*\s+from\s+(\w+))", Ic)
            If copy.Success AndAlso engine IsNot Nothing Then
                sql = copy.Value & " (" & String.Join(", ", Columns(engine, copy.Groups(2).Value)) & ")" & sql.Substring(copy.Length)
            End If

            Return Regex.Replace(sql, "'(\d+)'", Function(m) literals(CInt(m.Groups(1).Value)))
        End Function

        Private Shared Function Columns(ByVal engine As SQLiteConnection, ByVal table As String) As List(Of String)
            Dim names As New List(Of String)
            Using cmd As New SQLiteCommand("PRAGMA table_info(""" & table & """)", engine), reader As SQLiteDataReader = cmd.ExecuteReader()
                While reader.Read()
                    names.Add("""" & CStr(reader("name")) & """")
                End While
            End Using
            Return names
        End Function

        ' VBA's functions, as Jet's SQL calls them; Null in gives Null out, as in VBA.
        Private Shared ReadOnly Functions As New Dictionary(Of String, Func(Of Object(), Object)) From {
            {"mid", Function(a) If(a.Length = 2, Mid(CStr(a(0)), CInt(a(1))), Mid(CStr(a(0)), CInt(a(1)), CInt(a(2))))},
            {"left", Function(a) Left(CStr(a(0)), CInt(a(1)))},
            {"ucase", Function(a) UCase(CStr(a(0)))},
            {"len", Function(a) Len(CStr(a(0)))},
            {"val", Function(a) Val(a(0))},
            {"cstr", Function(a) CStr(a(0))}}

        ''' <summary>Gives an opened database the VBA functions of Jet's SQL.</summary>
        Friend Shared Sub AddFunctions(ByVal engine As SQLiteConnection)
            For Each f As KeyValuePair(Of String, Func(Of Object(), Object)) In Functions
                Dim body As Func(Of Object(), Object) = f.Value
                engine.BindFunction(New SQLiteFunctionAttribute(f.Key, -1, FunctionType.Scalar),
                                    New SQLiteDelegateFunction(New SQLiteInvokeDelegate(Function(name, args) If(args.Any(Function(x) TypeOf x Is DBNull), DBNull.Value, body(args))), Nothing))
            Next
            engine.BindFunction(New SQLiteFunctionAttribute("isnull", 1, FunctionType.Scalar),
                                New SQLiteDelegateFunction(New SQLiteInvokeDelegate(Function(name, args) If(TypeOf args(0) Is DBNull, -1, 0)), Nothing))
        End Sub
    End Class

End Namespace
