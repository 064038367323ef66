' Stand-in for the Jet 4.0 / ACE 12.0 OLE DB engine behind System.Data.OleDb (OleDbException): the error
' the stand-in raises when the database refuses a statement or cannot be opened, carrying the message
' of SQLite (or of the workbook reader) that stands behind it.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    <Serializable>
    Public NotInheritable Class OleDbException
        Inherits DbException

        Public Sub New(ByVal message As String, Optional ByVal inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub
    End Class

End Namespace
