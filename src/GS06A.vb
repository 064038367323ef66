' Holds a public OLE DB connection and double values, without logic.
Imports System.Data.OleDb
Public Class GS06A
    Public con As OleDbConnection
    ''' <summary>
    ''' xIrr is a single Double; ele and savedEle are arrays, Nothing until assigned.
    ''' </summary>
    Public xIrr, ele(), savedEle() As Double
End Class
