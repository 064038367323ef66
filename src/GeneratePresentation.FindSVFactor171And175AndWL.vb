' Looks up surrender-value factors in tables of the database named by m.strConnXLDB and stores
' each result in the shared field svfactor, which callers read after the call. Each method opens
' its own connection, runs one parameterized query, reads the first row and closes the connection
' before returning. FindSVFactor175 and FindSVFactorWL set svfactor to 0 first, so when no row
' matches it holds 0 rather than an earlier result.
Imports System.Data
Imports System.Data.OleDb

Imports System.Drawing.Printing

Imports System.Windows.Forms

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Duration and term are untyped and passed through CDbl, so any value convertible to a number
    ''' is accepted.
    ''' </summary>
    Private Sub FindSVFactor171(ByVal Duration, ByVal term)

        Dim strSQL As String = "select SVfactor from svrateBimaNivesh2005 where duration = ? and term = ?"
        Dim OleDbConnection2 As New OleDbConnection(m.strConnXLDB)

        If OleDbConnection2.State = ConnectionState.Closed Then OleDbConnection2.Open()
        Dim oleDbCommand2 As New OleDbCommand(strSQL, OleDbConnection2)
        ' OleDb binds parameters by position, not by name, so they must be added in the same order
        ' as the ? placeholders.
        oleDbCommand2.Parameters.AddWithValue("@duration", CDbl(Duration))
        oleDbCommand2.Parameters.AddWithValue("@term", CDbl(term))

        Dim OleDbDataReader As OleDbDataReader

        OleDbDataReader = oleDbCommand2.ExecuteReader

        OleDbDataReader.Read()
        svfactor = OleDbDataReader("SVFACTOR")

        OleDbConnection2.Close()
        OleDbConnection2.Dispose()
        OleDbConnection2 = Nothing
        oleDbCommand2.Dispose()
        oleDbCommand2 = Nothing

    End Sub

    Private Sub FindSVFactor175(ByVal Duration)
        svfactor = 0
        Dim strSQL As String = "select svfactor from svfactorfor175 where duration = ?"
        Dim OleDbConnection2 As New OleDbConnection(m.strConnXLDB)

        If OleDbConnection2.State = ConnectionState.Closed Then OleDbConnection2.Open()
        Dim oleDbCommand2 As New OleDbCommand(strSQL, OleDbConnection2)
        oleDbCommand2.Parameters.AddWithValue("@duration", CDbl(Duration))

        Dim OleDbDataReader As OleDbDataReader

        OleDbDataReader = oleDbCommand2.ExecuteReader

        OleDbDataReader.Read()
        ' Because of the HasRows check, a duration with no row in the table leaves svfactor at 0.
        If OleDbDataReader.HasRows Then svfactor = OleDbDataReader("svFACTOR")

        OleDbConnection2.Close()
        OleDbConnection2.Dispose()
        OleDbConnection2 = Nothing
        oleDbCommand2.Dispose()
        oleDbCommand2 = Nothing

    End Sub
    Private Sub FindSVFactorWL(ByVal Duration, ByVal term)
        svfactor = 0
        ' Both inputs are capped at 55, so duration 60 with term 70 is looked up as 55 and 55.
        If Duration > 55 Then Duration = 55
        If term > 55 Then term = 55
        Dim strSQL As String = "select SVfactor from svfactorforWholeLife where duration = ? and policyterm = ?"
        Dim OleDbConnection2 As New OleDbConnection(m.strConnXLDB)

        If OleDbConnection2.State = ConnectionState.Closed Then OleDbConnection2.Open()
        Dim oleDbCommand2 As New OleDbCommand(strSQL, OleDbConnection2)
        oleDbCommand2.Parameters.AddWithValue("@duration", CDbl(Duration))
        oleDbCommand2.Parameters.AddWithValue("@policyterm", CDbl(term))

        Dim OleDbDataReader As OleDbDataReader

        OleDbDataReader = oleDbCommand2.ExecuteReader

        OleDbDataReader.Read()
        If OleDbDataReader.HasRows Then svfactor = OleDbDataReader("SVFACTOR")

        OleDbConnection2.Close()
        OleDbConnection2.Dispose()
        OleDbConnection2 = Nothing
        oleDbCommand2.Dispose()
        oleDbCommand2 = Nothing

    End Sub

End Class
