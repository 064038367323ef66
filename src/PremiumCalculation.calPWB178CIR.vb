' Fetches one premium rate by age and period, choosing the rate table by premium term, into the
' PWBrates178 field.
Imports System.Security.Cryptography
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    Private Sub calPWB178CIR(age, accumulationperiod, ppt)
        Dim sSQL As String = ""
        ' A ppt of 6 matches AccumulationPeriod with premterm 6; otherwise term with premterm 100.
        If ppt <> 6 Then
            sSQL = "select Rate from PWBratesNEW where  age =? and term=? and premterm= 100"
        Else
            sSQL = "select Rate from PWBrate178 where  age =? and AccumulationPeriod=? and premterm= 6"
        End If
        Dim cmd As OleDb.OleDbCommand = Nothing
        Dim conn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader = Nothing
        conn = New OleDb.OleDbConnection(Module8.u.strConnXLDB)
        Try
        If conn.State = ConnectionState.Open Then conn.Close()
        conn.Open()
        cmd = New OleDb.OleDbCommand(sSQL, conn)
        ' OleDb binds ? placeholders by position, so age must come first.
        cmd.Parameters.AddWithValue("@age", CDbl(age))
        cmd.Parameters.AddWithValue("@accumulationperiod", CDbl(accumulationperiod))

        dr = cmd.ExecuteReader
        dr.Read()
        ' Reset so a missing row leaves 0; only the first row is used.
        PWBrates178 = 0
        If dr.HasRows Then
            PWBrates178 = dr.Item("rate")
        End If

        Finally
            ' Runs even when the query throws.
            If dr IsNot Nothing Then dr.Close()
            conn.Close() : conn.Dispose() : conn = Nothing
            If cmd IsNot Nothing Then cmd.Dispose() : cmd = Nothing
        End Try
    End Sub
End Class
