' Computes a vested bonus by reading a per-1000 bonus amount from a rate table twice and scaling
' the difference by the sum assured. The first lookup uses the year taken from xDOC and fills
' VBonDOC. The second uses the year taken from xfup, runs only when that year is before 2012, and
' fills VBonFUP. The result goes into the form-level VestedBonus as a string. Tables 04 and 05
' pick the row whose poltermfrom..poltermto range holds xpolterm; table 06 picks the row whose
' pptfrom..pptto range holds xppt. A missing rate shows a message box and leaves that amount at 0.
Imports System.Data.OleDb

Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameters are untyped, so the code converts them with Val, CStr and Mid. The year is
    ''' characters 7 to 10 of xDOC, so "15/06/1998" gives 1998. It is characters 4 to 7 of xfup, so
    ''' "06/2005" gives 2005.
    ''' </summary>
    Private Sub CalBonusFromTable04(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim conntable As New OleDbConnection(u.strConnXLDB)
        Try
        Dim RSTable As OleDbDataReader
        Dim SQLTable As String = ""
        ' OLE DB binds ? placeholders by position, not by name, so the AddWithValue calls must
        ' follow the order of the ? marks. xpolterm is passed twice for the test poltermfrom <=
        ' term <= poltermto.
        SQLTable = "select BonusAmount from bonusrates04 where "
        SQLTable = SQLTable & "( Commyear=?) and ("
        SQLTable = SQLTable & " commmonth =?) and ("
        SQLTable = SQLTable & " poltermfrom <=? and "
        SQLTable = SQLTable & " poltermto >=?)"

        If conntable.State = ConnectionState.Closed Then
            conntable.Open()
        End If
        Dim cmdTable As New OleDbCommand(SQLTable, conntable)
        cmdTable.Parameters.AddWithValue("@Commyear", Val(Mid(xDOC, 7, 4)))
        cmdTable.Parameters.AddWithValue("@commmonth", CStr(AorJ))
        cmdTable.Parameters.AddWithValue("@poltermfrom", Val(xpolterm))
        cmdTable.Parameters.AddWithValue("@poltermto", Val(xpolterm))
        RSTable = cmdTable.ExecuteReader
        ' Only the first matching row is used. If several term ranges overlap for the same year
        ' and month, the database's row order decides the result.
        RSTable.Read()
        VBonDOC = 0
        ' When nothing matches, VBonDOC stays 0 after the message. The method then goes on and
        ' computes a bonus from the FUP amount alone.
        If Not RSTable.HasRows Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) &
                  "Plan:" & txtPlan.Text & "-" &
                  txtPolTerm.Text & "-" & txtPPT.Text & "POL NO " & ComboPolicy.Text,
                  vbCritical + vbOKOnly)
        Else
            VBonDOC = RSTable!bonusAmount
        End If

        ' Closing the connection also ends RSTable. The same connection object is reopened below
        ' for the FUP query.
        conntable.Close()
        '''''For the Bonus  OF FUP
        VBonFUP = 0
        ' If xfup is short or not numeric, Val returns 0. That counts as before 2012, so the query
        ' runs with year 0. From 2012 onward VBonFUP stays 0, and the full xDOC amount vests.
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            SQLTable = "select BonusAmount from  bonusrates04 where "
            SQLTable = SQLTable & "( Commyear=?) and ("
            SQLTable = SQLTable & " commmonth =?) and ("
            SQLTable = SQLTable & " poltermfrom <=? and "
            SQLTable = SQLTable & " poltermto >=?)"

            If conntable.State = ConnectionState.Closed Then
                conntable.Open()
            End If
            Dim oConn As OleDbCommand = New OleDbCommand(SQLTable, conntable)
            oConn.Parameters.AddWithValue("@Commyear", Val(Mid(xfup, 4, 4)))
            oConn.Parameters.AddWithValue("@commmonth", CStr(AorJ))
            oConn.Parameters.AddWithValue("@poltermfrom", Val(xpolterm))
            oConn.Parameters.AddWithValue("@poltermto", Val(xpolterm))
            Dim rsConn As OleDbDataReader = oConn.ExecuteReader
            rsConn.Read()
            ' OrElse stops the field from being read when there are no rows. The empty-string test
            ' also covers a DBNull amount, whose ToString is empty.
            If Not rsConn.HasRows OrElse rsConn("BONUSaMOUNT").ToString = "" Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) &
                      "Plan:" & txtPlan.Text & "-" &
                txtPolTerm.Text & "-" & txtPPT.Text & "POL NO " & ComboPolicy.Text,
                      vbCritical + vbOKOnly)
            Else
                VBonFUP = rsConn!bonusamount
            End If
            rsConn.Close()
            rsConn = Nothing
            oConn.Dispose()
            oConn = Nothing
            conntable.Close()
        End If

        ' The rates are per 1000 of sum assured. For example, VBonDOC 500, VBonFUP 200 and xsa
        ' 100000 give (500 - 200) * 100000 / 1000 = 30000, stored as "30000".
        VestedBonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString
        ' Setting conntable to Nothing here makes the Finally block skip Dispose on the normal
        ' path. Dispose in Finally therefore runs only when an exception leaves the Try early.
        conntable.Dispose()
        conntable = Nothing
        Finally
            If conntable IsNot Nothing Then conntable.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same steps and formula as CalBonusFromTable04, run against bonusrates05. Here there is no
    ''' Try/Finally around the connection.
    ''' </summary>
    Private Sub CalBonusFromTable05(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim conntable As New OleDbConnection(u.strConnXLDB)
        Dim RSTable As OleDbDataReader
        Dim SQLTable As String = ""
        SQLTable = "select BonusAmount from bonusrates05 where "
        SQLTable = SQLTable & "( Commyear=?) and ("
        SQLTable = SQLTable & " commmonth =?) and ("
        SQLTable = SQLTable & " poltermfrom <=? and "
        SQLTable = SQLTable & " poltermto >=?)"

        If conntable.State = ConnectionState.Closed Then
            conntable.Open()
        End If
        Dim cmdTable As New OleDbCommand(SQLTable, conntable)
        ' xDOC goes through CStr before Mid, so the same character positions 7 to 10 hold the
        ' year.
        cmdTable.Parameters.AddWithValue("@Commyear", Val(Mid(CStr(xDOC), 7, 4)))
        cmdTable.Parameters.AddWithValue("@commmonth", CStr(AorJ))
        cmdTable.Parameters.AddWithValue("@poltermfrom", Val(xpolterm))
        cmdTable.Parameters.AddWithValue("@poltermto", Val(xpolterm))
        RSTable = cmdTable.ExecuteReader
        RSTable.Read()
        VBonDOC = 0
        If Not RSTable.HasRows Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(CStr(xDOC), 7, 4) &
                  "Plan:" & txtPlan.Text & "-" &
                txtPolTerm.Text & "-" & txtPPT.Text & "POL NO " & ComboPolicy.Text,
                  vbCritical + vbOKOnly)
        Else
            VBonDOC = RSTable!bonusAmount
        End If
        '''''For the Bonus  OF FUP
        VBonFUP = 0
        ' The first reader ends here, before the FUP query reuses conntable.
        conntable.Close()
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            SQLTable = "select BonusAmount from  bonusrates05 where "
            SQLTable = SQLTable & "( Commyear=?) and ("
            SQLTable = SQLTable & " commmonth =?) and ("
            SQLTable = SQLTable & " poltermfrom <=? and "
            SQLTable = SQLTable & " poltermto >=?)"

            If conntable.State = ConnectionState.Closed Then
                conntable.Open()
            End If
            Dim oConn As OleDbCommand = New OleDbCommand(SQLTable, conntable)
            oConn.Parameters.AddWithValue("@Commyear", Val(Mid(xfup, 4, 4)))
            oConn.Parameters.AddWithValue("@commmonth", CStr(AorJ))
            oConn.Parameters.AddWithValue("@poltermfrom", Val(xpolterm))
            oConn.Parameters.AddWithValue("@poltermto", Val(xpolterm))
            Dim rsConn As OleDbDataReader = oConn.ExecuteReader
            rsConn.Read()
            ' With no row, or an empty amount, VBonFUP keeps its 0 and the message reports the
            ' xfup year.
            If Not rsConn.HasRows OrElse rsConn("BONUSaMOUNT").ToString = "" Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) &
                      "Plan:" & txtPlan.Text & "-" &
                txtPolTerm.Text & "-" & txtPPT.Text & "POL NO " & ComboPolicy.Text,
                      vbCritical + vbOKOnly)
            Else
                VBonFUP = rsConn!bonusamount
            End If
            rsConn.Close()
            rsConn = Nothing
            oConn.Dispose()
            oConn = Nothing
            conntable.Close()
        End If

        VestedBonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString
        conntable.Dispose()
        conntable = Nothing
    End Sub

    ''' <summary>
    ''' Same two-lookup calculation against bonusrates06. The row is chosen by the range
    ''' pptfrom..pptto holding xppt, not by policy term.
    ''' </summary>
    Private Sub CalBonusFromTable06(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim conntable As New OleDbConnection(u.strConnXLDB)
        Dim RSTable As OleDbDataReader
        Dim SQLTable As String = ""
        SQLTable = "select Bonusamount from bonusrates06 where "

        SQLTable = SQLTable & "( Commyear=?) and ("
        SQLTable = SQLTable & " commmonth =?) and ("
        ' The ? order is year, month, then xppt twice, for pptfrom <= xppt <= pptto.
        SQLTable = SQLTable & " pptfrom <=?) and ("
        SQLTable = SQLTable & " pptto >=?)"

        If conntable.State = ConnectionState.Closed Then
            conntable.Open()
        End If
        Dim cmdTable As New OleDbCommand(SQLTable, conntable)
        cmdTable.Parameters.AddWithValue("@Commyear", Val(Mid(CStr(xDOC), 7, 4)))
        cmdTable.Parameters.AddWithValue("@commmonth", CStr(AorJ))
        cmdTable.Parameters.AddWithValue("@pptfrom", Val(xppt))
        cmdTable.Parameters.AddWithValue("@pptto", Val(xppt))
        RSTable = cmdTable.ExecuteReader
        RSTable.Read()
        VBonDOC = 0
        If Not RSTable.HasRows Then
            ' This message puts the year after the plan details, unlike the other two methods.
            MsgBox("No Vested Bonus in Table Plan:" & txtPlan.Text & "-" &
                  txtPolTerm.Text & "-" & txtPPT.Text & " Year =" & Mid(CStr(xDOC), 7, 4) & "POL NO " & ComboPolicy.Text,
                  vbCritical + vbOKOnly)
        Else
            VBonDOC = RSTable!bonusamount
        End If
        '''''For the Bonus  OF FUP
        VBonFUP = 0
        conntable.Close()
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            SQLTable = "select Bonusamount from  bonusrates06 where "
            SQLTable = SQLTable & "( Commyear=?) and ("
            SQLTable = SQLTable & " commmonth =?) and ("
            SQLTable = SQLTable & " pptfrom <=?) and ("
            SQLTable = SQLTable & " pptto >=?)"

            If conntable.State = ConnectionState.Closed Then
                conntable.Open()
            End If
            Dim oConn As OleDbCommand = New OleDbCommand(SQLTable, conntable)
            oConn.Parameters.AddWithValue("@Commyear", Val(Mid(xfup, 4, 4)))
            oConn.Parameters.AddWithValue("@commmonth", CStr(AorJ))
            oConn.Parameters.AddWithValue("@pptfrom", Val(xppt))
            oConn.Parameters.AddWithValue("@pptto", Val(xppt))
            Dim rsConn As OleDbDataReader = oConn.ExecuteReader
            rsConn.Read()
            ' Unlike tables 04 and 05, a missing row for the xfup year sets VBonFUP to 0 without a
            ' message. The message appears only when a row exists and its amount is empty.
            If Not rsConn.HasRows Then
                VBonFUP = 0
            Else
                If rsConn("BONUSamount").ToString = "" Then
                    MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) &
                          "Plan:" & txtPlan.Text & "-" &
                          txtPolTerm.Text & "-" & txtPPT.Text & "POL NO " & ComboPolicy.Text,
                          vbCritical + vbOKOnly)
                Else
                    VBonFUP = rsConn!bonusamount


                End If
            End If
            ' The reader, the command and then the connection are closed in that order, before the
            ' result is computed.
            rsConn.Close()
            rsConn = Nothing
            oConn.Dispose()
            oConn = Nothing
            conntable.Close()
        End If

        ' Same per-1000 scaling as the other two methods. If the xDOC lookup failed, VBonDOC is 0
        ' and any non-zero VBonFUP makes the result negative.
        VestedBonus = ((VBonDOC - VBonFUP) * xsa / 1000 _
        ).ToString
        conntable.Dispose()
        conntable = Nothing
    End Sub
End Class
