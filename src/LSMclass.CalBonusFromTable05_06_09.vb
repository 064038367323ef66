' Looks up bonus rates per 1000 of sum assured from three rate tables, bonusrates05, bonusrates06
' and bonusrates09, and turns them into a vested bonus string. Each routine follows the same path.
' It reads the rate for the year taken from xDOC into the shared VBonDOC. If the year taken from
' xfup is before 2012, it reads a second rate for that year into VBonFUP. Finally it stores
' (VBonDOC - VBonFUP) * xsa / 1000 in VestedBonus. Callers read VestedBonus after the call, and
' VBonFUP is reset to 0 on every call so an earlier value never carries over.
Imports System.Data.OleDb
Partial Public Class LSMclass


    Public Shared Sub CalBonusFromTable05(ByVal xsa As Object, ByVal xpolterm As Object, ByVal xDOC As Object, ByVal xfup As Object, _
                                          ByVal AorJ As Object, ByVal xppt As Object)

        Dim dbcon As New System.Data.OleDb.OleDbConnection(u.strConnXLDB)

        Dim dbread As OleDbDataReader

        Dim sql As String
        sql = ""
        ' OleDb binds the ? markers by position, not by name, so the four parameters added below
        ' must keep this order: year, then AorJ for commmonth, then the term for the lower bound
        ' and the term for the upper bound.
        sql = "select BonusAmount from bonusrates05 where "
        sql = sql & "( Commyear=?) and ("
        sql = sql & " commmonth =?) and ("
        sql = sql & " poltermfrom <=? and "
        sql = sql & " poltermto >=?)"
        If dbcon.State = ConnectionState.Closed Then dbcon.Open()
        Dim doccmd As OleDbCommand = New OleDbCommand(sql, dbcon)
        ' Characters 7 to 10 of xDOC give the year, so "15/08/2005" gives 2005. Val returns 0 for
        ' non-numeric text, and a year of 0 simply finds no row.
        doccmd.Parameters.AddWithValue("?", Val(Mid(xDOC, 7, 4)))
        doccmd.Parameters.AddWithValue("?", Convert.ToString(AorJ))
        doccmd.Parameters.AddWithValue("?", Val(xpolterm))
        doccmd.Parameters.AddWithValue("?", Val(xpolterm))
        dbread = doccmd.ExecuteReader()
        ' Only the first matching row is used. HasRows reports whether any row matched, whether or
        ' not Read succeeded.
        dbread.Read()
        If dbread.HasRows = False Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) & "" & "" & "-" & xpolterm & "-" & xppt & "" & "")
            VBonDOC = 0
        Else
            VBonDOC = dbread.Item("bonusAmount")

        End If
        ' This reset makes the result just the xDOC rate times xsa / 1000 whenever the second
        ' lookup is skipped or finds nothing.
        VBonFUP = 0
        dbcon.Close()
        ' Characters 4 to 7 of xfup give this year, so "08/2010" gives 2010 and the lookup runs. A
        ' non-numeric xfup gives Val 0, which is below 2012, so the lookup also runs, with year 0.
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            sql = "select BonusAmount from  bonusrates05 where "
            sql = sql & "( Commyear=?) and ("
            sql = sql & " commmonth =?) and ("
            sql = sql & " poltermfrom <=? and "
            sql = sql & " poltermto >=?)"
            ' The connection closed after the first lookup is reopened here and reused.
            If dbcon.State = ConnectionState.Closed Then dbcon.Open()
            Dim dbcmd As OleDbCommand = New OleDbCommand(sql, dbcon)
            dbcmd.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            dbcmd.Parameters.AddWithValue("?", Convert.ToString(AorJ))
            dbcmd.Parameters.AddWithValue("?", Val(xpolterm))
            dbcmd.Parameters.AddWithValue("?", Val(xpolterm))
            Dim drder As OleDbDataReader
            drder = dbcmd.ExecuteReader
            drder.Read()
            ' OrElse stops the column from being read when there are no rows, because Item would
            ' fail without a current row. An empty value is treated the same as a missing row.
            If Not drder.HasRows OrElse drder.Item("BONUSaMOUNT").ToString = "" Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & "" & "" & "-" & xpolterm & "-" & xppt & "" & "")
            Else
                VBonFUP = drder.Item("bonusamount")
            End If
            drder.Close()
            drder = Nothing
            dbcmd.Dispose()
            dbcmd = Nothing
            dbcon.Close()
        End If
        ' For example, with VBonDOC 400, VBonFUP 150 and xsa 100000, the result is (400 - 150) *
        ' 100000 / 1000 = "25000".
        VestedBonus = ((((VBonDOC) - (VBonFUP)) * xsa) / 1000).ToString
        dbcon.Dispose()
        dbcon = Nothing

    End Sub

    Public Shared Sub CalBonusFromTable06(ByVal xsa As Object, ByVal xpolterm As Object, ByVal xDOC As Object, ByVal xfup As Object, _
                                          ByVal AorJ As Object, ByVal xppt As Object)

        Dim dbcon As New System.Data.OleDb.OleDbConnection(u.strConnXLDB)

        Dim dbread As OleDbDataReader

        Dim sql As String
        sql = ""
        sql = "select Bonusamount from bonusrates06 where "
        sql = sql & "( Commyear=?) and ("
        sql = sql & " commmonth =?) and ("
        ' In this table, the term passed in xpolterm is compared against the pptfrom..pptto range.
        sql = sql & " pptfrom <=?) and ("
        sql = sql & " pptto >=?)"
        If dbcon.State = ConnectionState.Closed Then dbcon.Open()
        Dim doccmd As OleDbCommand = New OleDbCommand(sql, dbcon)
        doccmd.Parameters.AddWithValue("?", Val(Mid(xDOC, 7, 4)))
        doccmd.Parameters.AddWithValue("?", Convert.ToString(AorJ))
        doccmd.Parameters.AddWithValue("?", Val(xpolterm))
        doccmd.Parameters.AddWithValue("?", Val(xpolterm))
        dbread = doccmd.ExecuteReader()
        dbread.Read()
        ' Unlike the 05 and 09 routines, a missing first rate here sets VBonDOC to 0 without
        ' showing a message.
        If dbread.HasRows = False Then
            VBonDOC = 0
        Else
            VBonDOC = dbread.Item("bonusamount")
        End If
        VBonFUP = 0

        dbcon.Close()

        If Val(Mid(xfup, 4, 4)) < 2012 Then
            sql = "select Bonusamount from  bonusrates06 where "
            sql = sql & "( Commyear=?) and ("
            sql = sql & " commmonth =?) and ("
            sql = sql & " pptfrom <=?) and ("
            sql = sql & " pptto >=?)"
            If dbcon.State = ConnectionState.Closed Then dbcon.Open()
            Dim dbcmd As OleDbCommand = New OleDbCommand(sql, dbcon)
            dbcmd.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            dbcmd.Parameters.AddWithValue("?", Convert.ToString(AorJ))
            dbcmd.Parameters.AddWithValue("?", Val(xpolterm))
            dbcmd.Parameters.AddWithValue("?", Val(xpolterm))
            Dim drder As OleDbDataReader
            drder = dbcmd.ExecuteReader
            drder.Read()
            ' No row for the xfup year silently leaves VBonFUP at 0. Only a row with an empty
            ' amount shows a message, and VBonFUP stays 0 in that case too.
            If drder.HasRows = False Then
                VBonFUP = 0
            Else
                If drder.Item("BONUSamount").ToString = "" Then
                    MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & "" & "" & "-" & xpolterm & "-" & xppt & "" & "")
                Else
                    VBonFUP = drder.Item("bonusamount")
                End If
            End If

            drder.Close()
            drder = Nothing
            dbcmd.Dispose()
            dbcmd = Nothing
            dbcon.Close()
        End If
        ' The result is formed the same way as in CalBonusFromTable05: the xDOC rate minus the
        ' xfup rate, scaled by xsa / 1000.
        VestedBonus = ((((VBonDOC) - (VBonFUP)) * xsa) / 1000).ToString


        dbcon.Dispose()
        dbcon = Nothing
    End Sub

    Public Shared Sub CalBonusFromTable09(ByVal xsa As Object, ByVal xpolterm As Object, ByVal xDOC As Object, ByVal xfup As Object, _
                                         ByVal AorJ As Object, ByVal xppt As Object)

        Dim dbcon As New System.Data.OleDb.OleDbConnection(u.strConnXLDB)

        Dim dbread As OleDbDataReader

        Dim sql As String
        sql = ""
        sql = "select BonusAmount from bonusrates09 where "
        sql = sql & "( Commyear=?) and ("
        sql = sql & " commmonth =?) and ("
        ' The lower-bound column in this table is named pptfr, not pptfrom as in bonusrates06.
        sql = sql & " pptfr <=? and "
        sql = sql & " pptto >=?)"
        If dbcon.State = ConnectionState.Closed Then dbcon.Open()
        Dim doccmd As OleDbCommand = New OleDbCommand(sql, dbcon)
        doccmd.Parameters.AddWithValue("?", Val(Mid(xDOC, 7, 4)))
        doccmd.Parameters.AddWithValue("?", Convert.ToString(AorJ))
        doccmd.Parameters.AddWithValue("?", Val(xpolterm))
        doccmd.Parameters.AddWithValue("?", Val(xpolterm))
        dbread = doccmd.ExecuteReader()
        dbread.Read()
        ' A missing rate here is reported with a message box and then treated as 0.
        If dbread.HasRows = False Then
            MsgBox("No Vested Bonus in Table Jeevan Anurag Year =" & Mid(xDOC, 7, 4) & "" & "" & "-" & xpolterm & "-" & xppt & "" & "")
            VBonDOC = 0
        Else
            VBonDOC = dbread.Item("bonusAmount")

        End If
        VBonFUP = 0
        dbcon.Close()
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            sql = "select BonusAmount from  bonusrates09 where "
            sql = sql & "( Commyear=?) and ("
            sql = sql & " commmonth =?) and ("
            sql = sql & " pptfr <=? and "
            sql = sql & " pptto >=?)"
            If dbcon.State = ConnectionState.Closed Then dbcon.Open()
            Dim dbcmd As OleDbCommand = New OleDbCommand(sql, dbcon)
            dbcmd.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            dbcmd.Parameters.AddWithValue("?", Convert.ToString(AorJ))
            dbcmd.Parameters.AddWithValue("?", Val(xpolterm))
            dbcmd.Parameters.AddWithValue("?", Val(xpolterm))
            Dim drder As OleDbDataReader
            drder = dbcmd.ExecuteReader
            drder.Read()
            ' Only a missing row is checked here; the empty-value check used in the other two
            ' routines is not made.
            If drder.HasRows = False Then
                MsgBox("No Vested Bonus in Table Jeevan Anurag Year =" & Mid(xfup, 4, 4) & "" & "" & "-" & xpolterm & "-" & xppt & "" & "")
            Else
                VBonFUP = drder.Item("bonusamount")
            End If
            drder.Close()
            drder = Nothing
            dbcmd.Dispose()
            dbcmd = Nothing
            dbcon.Close()
        End If
        ' The difference of the two rates is scaled by xsa per 1000, then stored as text in
        ' VestedBonus.
        VestedBonus = ((((VBonDOC) - (VBonFUP)) * xsa) / 1000).ToString
        dbcon.Dispose()
        dbcon = Nothing
    End Sub

End Class
