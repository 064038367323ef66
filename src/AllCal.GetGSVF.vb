' Loads the PS_GSVFact rows for one plan and term into the shared X.GSVFact list, replacing its
' contents, with GetVal turning each column into a string; any failure empties the list and
' rethrows.
Partial Public Class AllCal

    Public Shared Sub GetGSVF(Plan As String, Term As String)

        X.GSVFact.Clear()
        Dim myReader As SQLite.SQLiteDataReader
        Try
            Using myConn = New SQLite.SQLiteConnection(X.DBConnection)
            myConn.Open()
            Using ComD = myConn.CreateCommand
            ComD.CommandText = "Select PoliYear,Modes,GSVFact,GSVBonuFact,PlanNumb,PoliTerm FROM PS_GSVFact where PlanNumb = @Plan And PoliTerm = @Term;"
            ComD.Parameters.AddWithValue("@Plan", If(Plan, ""))
            ComD.Parameters.AddWithValue("@Term", If(Term, ""))
            myReader = ComD.ExecuteReader
            Using myReader
            While myReader.Read
                ' Only the first four selected columns are kept, since the filter already fixes
                ' PlanNumb and PoliTerm.
                Dim ts As String() = New String() {GetVal(myReader, 0), GetVal(myReader, 1), GetVal(myReader, 2), GetVal(myReader, 3)}
                X.GSVFact.Add(ts)
            End While
            End Using
            End Using
            myConn.Close()
            End Using
        Catch ex As Exception
            ' Clearing again keeps a partial load from surviving the exception.
            X.GSVFact.Clear()
            Throw
        End Try
    End Sub
    Public Shared Function GetVal(C As SQLite.SQLiteDataReader, i As Integer) As String

        Try
            ' Reads the column as text, then as a double, then as a 32-bit integer, returning
            ' numbers in string form; a value none of these can read gives "".
            Return C.GetString(i)
        Catch tx As Exception
            Try
                Return C.GetDouble(i)
            Catch sx As Exception
                Try
                    Return C.GetInt32(i)
                Catch ex As Exception
                    Return ""
                End Try
            End Try
        End Try

    End Function
End Class
