' Stand-in for the Jet 4.0 / ACE 12.0 OLE DB engine behind System.Data.OleDb (OleDbConnection).
' Neither Jet nor ACE can be had here, and Mono's OleDb classes throw NotImplementedException. These
' classes take their place in the program (declared in System.Data.OleDb, so the compiler takes them
' over System.Data's): the .mdb named in a Jet connection string is an SQLite database opened through
' System.Data.SQLite, and an ACE string with "Extended Properties=Excel ..." names a workbook read with
' ExcelDataReader. The database password in the connection string is not used.
Imports System.Data.Common
Imports System.Data.SQLite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private connString As String = ""
        Private sqlite As SQLiteConnection
        Private isOpen As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return connString
            End Get
            Set(ByVal value As String)
                connString = If(value, "")
            End Set
        End Property

        ''' <summary>One key of the connection string ("" when it is not there).</summary>
        Private Function Setting(ByVal key As String) As String
            Dim b As New DbConnectionStringBuilder() With {.ConnectionString = connString}
            Dim value As Object = Nothing
            If b.TryGetValue(key, value) Then Return CStr(value)
            Return ""
        End Function

        ''' <summary>The database file; the program's Windows paths ("...\PerfectNDB.mdb") use this system's separator.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Setting("Data Source").Replace("\"c, IO.Path.DirectorySeparatorChar)
            End Get
        End Property

        ''' <summary>An ACE string for a workbook: Extended Properties="Excel 12.0;HDR=Yes;IMEX=1".</summary>
        Friend ReadOnly Property ExcelProperties As String
            Get
                Dim ext As String = Setting("Extended Properties")
                Return If(ext.StartsWith("Excel", StringComparison.OrdinalIgnoreCase), ext, "")
            End Get
        End Property

        ''' <summary>The open SQLite database that stands for the .mdb.</summary>
        Friend ReadOnly Property Engine As SQLiteConnection
            Get
                Return sqlite
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(isOpen, ConnectionState.Open, ConnectionState.Closed)
            End Get
        End Property

        Public Overrides Sub Open()
            If isOpen Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            If Not IO.File.Exists(DataSource) Then Throw New OleDbException("Could not find file '" & DataSource & "'.")
            If ExcelProperties = "" Then
                ' WAL lets one connection write while another still reads, as Jet does.
                Dim b As New SQLiteConnectionStringBuilder() With {.DataSource = DataSource, .FailIfMissing = True, .JournalMode = SQLiteJournalModeEnum.Wal}
                sqlite = New SQLiteConnection(b.ToString())
                sqlite.Open()
                OleDbJetSql.AddFunctions(sqlite)
            End If
            isOpen = True
        End Sub

        ''' <summary>The readers opened on the connection; closing the connection closes them, as OleDb does.</summary>
        Friend ReadOnly Readers As New List(Of OleDbDataReader)

        Public Overrides Sub Close()
            For Each reader As OleDbDataReader In Readers
                reader.Close()
            Next
            Readers.Clear()
            If sqlite IsNot Nothing Then sqlite.Dispose()
            sqlite = Nothing
            isOpen = False
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>GetSchema("Tables", {Nothing, Nothing, name, Nothing}) and the like, from SQLite's catalogue.</summary>
        Public Overrides Function GetSchema(ByVal collectionName As String, ByVal restrictionValues() As String) As DataTable
            If sqlite Is Nothing Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
            Return sqlite.GetSchema(collectionName, restrictionValues)
        End Function

        Public Overrides Function GetSchema(ByVal collectionName As String) As DataTable
            Return GetSchema(collectionName, New String() {})
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException()
        End Function
    End Class

End Namespace
