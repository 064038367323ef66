' Stand-in for the Jet 4.0 / ACE 12.0 OLE DB engine behind System.Data.OleDb (OleDbCommand): the
' program's Jet SQL runs on the SQLite database that stands for the .mdb (see OleDbConnection.vb), after
' OleDbJetSql has turned what only Jet accepts into SQLite's. "?" placeholders are bound by position and
' parameter names are ignored, as Jet does. On a workbook connection the command reads the sheet it names.
Imports System.Data.Common
Imports System.Data.SQLite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private ReadOnly params As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource
        Public Shadows Property Connection As OleDbConnection

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return params
            End Get
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return params
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction

        ''' <summary>The statement as SQLite runs it, with the parameter values in "?" order.</summary>
        Private Function EngineCommand() As SQLiteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
            End If
            If String.IsNullOrEmpty(CommandText) Then Throw New OleDbException("Command text was not set for the command object.")
            Dim cmd As New SQLiteCommand(OleDbJetSql.ToSQLite(CommandText, Connection.Engine), Connection.Engine)
            For Each p As OleDbParameter In params
                cmd.Parameters.Add(New SQLiteParameter() With {.Value = p.Value})
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            If Connection IsNot Nothing AndAlso Connection.ExcelProperties <> "" Then Throw New OleDbException("Operation must use an updateable query.")
            Try
                Using cmd As SQLiteCommand = EngineCommand()
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As SQLiteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            If Connection IsNot Nothing AndAlso Connection.State = ConnectionState.Open AndAlso Connection.ExcelProperties <> "" Then
                Return New OleDbDataReader(OleDbExcelSheet.Read(Connection.DataSource, Connection.ExcelProperties, CommandText).CreateDataReader())
            End If
            Try
                Dim cmd As SQLiteCommand = EngineCommand()
                Dim reader As New OleDbDataReader(cmd.ExecuteReader(), cmd)
                Connection.Readers.Add(reader)
                Return reader
            Catch ex As SQLiteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using reader As OleDbDataReader = ExecuteReader()
                Return If(reader.Read(), reader.GetValue(0), Nothing)
            End Using
        End Function

        ''' <summary>A copy of the command: its text, connection and parameters.</summary>
        Public Function Clone() As OleDbCommand
            Dim copy As New OleDbCommand(CommandText, Connection)
            For Each p As OleDbParameter In params
                copy.Parameters.AddWithValue(p.ParameterName, p.Value)
            Next
            Return copy
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub
    End Class

End Namespace
