' Looks up bonus rates in three OleDb tables and turns them into a vested bonus amount, which is
' stored in the form-level field VestedBonus. Each method follows the same two steps. First it
' reads the rate for the year taken from xDOC. Then, when the year taken from xfup is before 2012,
' it reads that year's rate from the same table. It stores the difference multiplied by xsa and
' divided by 1000. bonusrates01 is filtered on year, AorJ and the sum-assured band only, while
' bonusrates02 and bonusrates03 also require a policy-term band. All three share VBonDOC, VBonFUP,
' VestedBonus and u.strConnXLDB, so a caller reads VestedBonus after calling one of them.
Imports Perfect_Agent_Plus.Module8
Imports System.Data.OleDb
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the bonusrates01 row by commission year, AorJ and the SAfrom to SAto band that
    ''' contains xsa.
    ''' </summary>
    Private Sub CalBonusFromTable01(ByVal xsa As Object, ByVal xpolterm As Object, ByVal xDOC As Object, ByVal xfup As Object, ByVal AorJ As Object, ByVal xppt As Object)
        Dim conn As New System.Data.OleDb.OleDbConnection(u.strConnXLDB)

        Dim rsFup As System.Data.OleDb.OleDbDataReader
        Dim sqlstr As String
        sqlstr = ""
        ' The question marks are positional OleDb placeholders, so the AddWithValue calls below
        ' must follow the order they appear in here; the @names are not matched against the SQL
        ' text.
        sqlstr = "select BonusAmount from bonusrates01 where "

        sqlstr = sqlstr & "( Commyear=?" & ")" & " and ("
        sqlstr = sqlstr & " commmonth =?" & ") and ("
        ' Binding xsa to both bounds selects the band where SAfrom <= xsa <= SAto.
        sqlstr = sqlstr & " SAfrom <=?" & " and "
        sqlstr = sqlstr & " SAto >=?" & ")"


        ' The same State check reopens this connection for the second query after the Close
        ' further down.
        If conn.State = ConnectionState.Closed Then conn.Open()

        Dim cmdDOC As New OleDbCommand(sqlstr, conn)
        ' Characters 7 to 10 of xDOC give the year. Val reads only leading digits and returns 0
        ' when there are none, so a short or non-numeric value queries year 0.
        cmdDOC.Parameters.AddWithValue("@Commyear", Val(Mid(xDOC, 7, 4)))
        cmdDOC.Parameters.AddWithValue("@commmonth", CStr(AorJ))
        cmdDOC.Parameters.AddWithValue("@SAfrom", CDbl(xsa))
        cmdDOC.Parameters.AddWithValue("@SAto", CDbl(xsa))
        rsFup = cmdDOC.ExecuteReader
        ' Only the first matching row is read, so if bands overlap, the row the provider returns
        ' first is used.
        rsFup.Read()
        ' Resetting before the check means a missing row gives a rate of 0 rather than a value
        ' left over from an earlier call.
        VBonDOC = 0
        If Not rsFup.HasRows Then
            Dim mymessage() = New String() {"No Vested Bonus in Table WL Year =",
        Mid(xDOC, 7, 4), "Plan:", txtPlan.Text, "-", txtPolTerm.Text, "-", txtPPT.Text,
        "POL NO ", ComboPolicy.Text}
        Else
            VBonDOC = rsFup(("bonusAmount"))
        End If
        conn.Close()
        ' Reset before the year test, so for an xfup year of 2012 or later nothing is subtracted
        ' and the whole xDOC-year rate counts.
        VBonFUP = 0
        ' The year here comes from characters 4 to 7 of xfup, a different position than for xDOC.
        ' An empty or non-numeric value gives 0, which is below 2012, so the second query still
        ' runs.
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            sqlstr = "select BonusAmount from  bonusrates01 where "
            sqlstr = sqlstr & "( Commyear=?" & ")" & " and ("
            sqlstr = sqlstr & " commmonth =?" & ") and ("
            sqlstr = sqlstr & " SAfrom <=?" & " and "
            sqlstr = sqlstr & " SAto >=?" & ")"


            If conn.State = ConnectionState.Closed Then conn.Open()
            Dim mycmd As New System.Data.OleDb.OleDbCommand(sqlstr, conn)
            mycmd.Parameters.AddWithValue("@Commyear", Val(Mid(xfup, 4, 4)))
            mycmd.Parameters.AddWithValue("@commmonth", CStr(AorJ))
            mycmd.Parameters.AddWithValue("@SAfrom", CDbl(xsa))
            mycmd.Parameters.AddWithValue("@SAto", CDbl(xsa))
            Dim myread As System.Data.OleDb.OleDbDataReader = mycmd.ExecuteReader
            myread.Read()
            ' OrElse skips the Item read when there are no rows. A DBNull amount has an empty
            ' ToString and is handled like a missing row, leaving VBonFUP at 0.
            If Not myread.HasRows OrElse myread.Item("BONUSaMOUNT").ToString = "" Then
                Dim mymessage() = New String() {"No Vested Bonus in Table WL Year =",
                Mid(xfup, 4, 4), "Plan:", txtPlan.Text, "-", txtPolTerm.Text, "-", txtPPT.Text,
                "POL NO ", ComboPolicy.Text}
            Else
                VBonFUP = (myread(("bonusamount")))
            End If

            conn.Close()

        End If
        conn.Dispose() : conn = Nothing
        ' Example: VBonDOC 500, VBonFUP 200 and xsa 100000 give (500 - 200) * 100000 / 1000 =
        ' 30000, stored as "30000". If the xfup-year rate is higher, the result is negative.
        VestedBonus = (((VBonDOC - VBonFUP) * xsa) / 1000).ToString

    End Sub
    ''' <summary>
    ''' Runs the same two lookups as CalBonusFromTable01 against bonusrates02, but a row must also
    ''' have xpolterm between poltermfrom and poltermto.
    ''' </summary>
    Private Sub CalBonusFromTable02(ByVal xsa As Object, ByVal xpolterm As Object, ByVal xDOC As Object, ByVal xfup As Object, ByVal AorJ As Object, ByVal xppt As Object)
        Dim conn As New System.Data.OleDb.OleDbConnection(u.strConnXLDB)
        Dim rsDOC As System.Data.OleDb.OleDbDataReader
        Dim sqlstr As String = ""
        sqlstr = "select BonusAmount from bonusrates02 where "
        sqlstr = sqlstr & "( Commyear=?" & ")" & " and ("
        sqlstr = sqlstr & " commmonth =?" & ") and ("
        sqlstr = sqlstr & " SAfrom <=?" & " and "
        sqlstr = sqlstr & " SAto >=?" & " and "
        sqlstr = sqlstr & " poltermfrom <=?" & " and "
        sqlstr = sqlstr & " poltermto >=?" & ")"

        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim cmdDOC As New OleDbCommand(sqlstr, conn)
        ' Six placeholders take six parameters in this order: year, AorJ, xsa twice, then xpolterm
        ' twice.
        cmdDOC.Parameters.AddWithValue("@Commyear", Val(Mid(xDOC, 7, 4)))
        cmdDOC.Parameters.AddWithValue("@commmonth", CStr(AorJ))
        cmdDOC.Parameters.AddWithValue("@SAfrom", CDbl(xsa))
        cmdDOC.Parameters.AddWithValue("@SAto", CDbl(xsa))
        cmdDOC.Parameters.AddWithValue("@poltermfrom", CDbl(xpolterm))
        cmdDOC.Parameters.AddWithValue("@poltermto", CDbl(xpolterm))
        rsDOC = cmdDOC.ExecuteReader
        rsDOC.Read()
        VBonDOC = 0
        If Not rsDOC.HasRows Then
            Dim mymessage() = New String() {"No Vested Bonus in Table Endowment Year =",
               Mid(xDOC, 7, 4), "Plan:", txtPlan.Text, "-", txtPolTerm.Text, "-", txtPPT.Text,
               ComboPolicy.Text}
        Else
            VBonDOC = (rsDOC(("bonusAmount")))
        End If
        conn.Close()
        VBonFUP = 0
        ' The same 2012 cut-off as in CalBonusFromTable01 applies, so later xfup years make no
        ' deduction.
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            sqlstr = "select BonusAmount from  bonusrates02 where "
            sqlstr = sqlstr & "( Commyear=?" & ")" & " and ("
            sqlstr = sqlstr & " commmonth =?" & ") and ("
            sqlstr = sqlstr & " SAfrom <=?" & " and "
            sqlstr = sqlstr & " SAto >=?" & " and "
            sqlstr = sqlstr & " poltermfrom <=?" & " and "
            sqlstr = sqlstr & " poltermto >=?" & ")"

            If conn.State = ConnectionState.Closed Then conn.Open()
            Dim mycmd As New System.Data.OleDb.OleDbCommand(sqlstr, conn)
            mycmd.Parameters.AddWithValue("@Commyear", Val(Mid(xfup, 4, 4)))
            mycmd.Parameters.AddWithValue("@commmonth", CStr(AorJ))
            mycmd.Parameters.AddWithValue("@SAfrom", CDbl(xsa))
            mycmd.Parameters.AddWithValue("@SAto", CDbl(xsa))
            mycmd.Parameters.AddWithValue("@poltermfrom", CDbl(xpolterm))
            mycmd.Parameters.AddWithValue("@poltermto", CDbl(xpolterm))
            Dim myread As System.Data.OleDb.OleDbDataReader = mycmd.ExecuteReader
            myread.Read()
            If Not myread.HasRows OrElse myread.Item("BONUSaMOUNT").ToString = "" Then
                Dim mymessage() = New String() {"No Vested Bonus in Table Endowment Year =",
                  Mid(xfup, 4, 4), "Plan:", txtPlan.Text, "-", txtPolTerm.Text, "-", txtPPT.Text,
                  "POL NO ", ComboPolicy.Text}
            Else
                VBonFUP = (myread(("bonusamount")))
            End If
            ' The reader and command are released before the connection they depend on is closed.
            myread.Close()
            myread = Nothing
            mycmd.Dispose() : mycmd = Nothing
            conn.Close()

        End If
        conn.Dispose() : conn = Nothing
        ' Uses the same formula as the other two methods, so VestedBonus has the same meaning
        ' whichever table was used.
        VestedBonus = (((VBonDOC - VBonFUP) * xsa) / 1000).ToString

    End Sub

    ''' <summary>
    ''' Matches bonusrates03 on year, AorJ, the xsa band and the xpolterm band. The extra
    ''' parentheses in this WHERE clause only change grouping, because every condition is joined by
    ''' AND.
    ''' </summary>
    Private Sub CalBonusFromTable03(ByVal xsa As Object, ByVal xpolterm As Object, ByVal xDOC As Object, ByVal xfup As Object, ByVal AorJ As Object, ByVal xppt As Object)
        Dim conn As New System.Data.OleDb.OleDbConnection(u.strConnXLDB)

        Dim rsDOC As System.Data.OleDb.OleDbDataReader
        Dim sqlstr As String
        sqlstr = ""
        sqlstr = "select BonusAmount from bonusrates03 where "
        sqlstr = sqlstr & "( Commyear=?" & ")" & " and ("
        sqlstr = sqlstr & " commmonth =?" & ") and ("
        sqlstr = sqlstr & " safrom <=?" & " ) and ( "
        sqlstr = sqlstr & " sato >=?" & ") and ("
        sqlstr = sqlstr & " poltermfrom <=?" & ") and ("
        sqlstr = sqlstr & " poltermto >=?" & ")"

        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim cmdDOC As New OleDbCommand(sqlstr, conn)
        cmdDOC.Parameters.AddWithValue("@Commyear", Val(Mid(xDOC, 7, 4)))
        cmdDOC.Parameters.AddWithValue("@commmonth", CStr(AorJ))
        cmdDOC.Parameters.AddWithValue("@safrom", CDbl(xsa))
        cmdDOC.Parameters.AddWithValue("@sato", CDbl(xsa))
        cmdDOC.Parameters.AddWithValue("@poltermfrom", CDbl(xpolterm))
        cmdDOC.Parameters.AddWithValue("@poltermto", CDbl(xpolterm))
        rsDOC = cmdDOC.ExecuteReader
        rsDOC.Read()
        VBonDOC = 0
        If Not rsDOC.HasRows Then
            Dim mymessage() = New String() {"No Vested Bonus in Table Endowment Year =",
                Mid(xDOC, 7, 4), "Plan:", txtPlan.Text, "-", txtPolTerm.Text, "-", txtPPT.Text, "POL NO ", ComboPolicy.Text}
        Else
            VBonDOC = (rsDOC(("bonusAmount")))
        End If
        VBonFUP = 0
        conn.Close()
        ' The xfup year again decides whether a second rate is read and subtracted.
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            sqlstr = "select BonusAmount from  bonusrates03 where "
            sqlstr = sqlstr & "( Commyear=?" & ")" & " and ("
            sqlstr = sqlstr & " commmonth =?" & ") and ("
            sqlstr = sqlstr & " safrom <=?" & ") and ("
            sqlstr = sqlstr & " sato >=?" & " ) and ("
            sqlstr = sqlstr & " poltermfrom <=?" & ") and ("
            sqlstr = sqlstr & " poltermto >=?" & ")"

            If conn.State = ConnectionState.Closed Then conn.Open()
            Dim mycmd As New System.Data.OleDb.OleDbCommand(sqlstr, conn)
            mycmd.Parameters.AddWithValue("@Commyear", Val(Mid(xfup, 4, 4)))
            mycmd.Parameters.AddWithValue("@commmonth", CStr(AorJ))
            mycmd.Parameters.AddWithValue("@safrom", CDbl(xsa))
            mycmd.Parameters.AddWithValue("@sato", CDbl(xsa))
            mycmd.Parameters.AddWithValue("@poltermfrom", CDbl(xpolterm))
            mycmd.Parameters.AddWithValue("@poltermto", CDbl(xpolterm))
            Dim myread As System.Data.OleDb.OleDbDataReader = mycmd.ExecuteReader
            myread.Read()
            If Not myread.HasRows OrElse myread.Item("BONUSaMOUNT").ToString = "" Then
                Dim mymessage() = New String() {"No Vested Bonus in Table Endowment Year =",
                    Mid(xfup, 4, 4), "Plan:", txtPlan.Text, "-", txtPolTerm.Text, "-", txtPPT.Text,
                    "POL NO ", ComboPolicy.Text}
            Else
                VBonFUP = (myread(("bonusamount")))
            End If
            myread.Close()
            myread.Dispose()
            mycmd.Dispose() : mycmd = Nothing
            conn.Close()

        End If
        ' The formula here is computed before the connection is disposed; it uses only the stored
        ' rates and xsa, so this order does not affect the result.
        VestedBonus = (((VBonDOC - VBonFUP) * xsa) / 1000).ToString

        conn.Dispose() : conn = Nothing

    End Sub

End Class
