' Looks up vested bonus rates from three rate tables over an OLE DB connection and turns them into
' a vested bonus amount. Each sub follows the same steps. It reads the rate for the year taken
' from xDOC and the month in AorJ. Only when the year taken from xfup is before 2012 does it read
' a second rate for that year. It then stores (VBonDOC - VBonFUP) * xsa / 1000 as text in
' VestedBonus. Results pass through VBonDOC, VBonFUP and VestedBonus rather than return values, so
' a caller reads VestedBonus after the call, and each call overwrites all three.
Imports System.Data.OleDb

Partial Public Class LSMclass
    ''' <summary>
    ''' A row of bonusrates02 qualifies when Commyear equals the year, commmonth equals AorJ as
    ''' text, and both xsa and xpolterm fall inside the inclusive from/to ranges.
    ''' </summary>
    Public Shared Sub CalBonusFromTable02(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim cn As New OleDb.OleDbConnection(Module8.u.strConnXLDB)
        Dim dr As OleDb.OleDbDataReader
        Dim sqlquery As String = ""

        sqlquery = "select BonusAmount from bonusrates02 where "
        sqlquery &= "( Commyear=?) and ("
        sqlquery &= " commmonth =?) and ("
        sqlquery &= " SAfrom <=? and "
        sqlquery &= " SAto >=? and "
        sqlquery &= " poltermfrom <=? and "
        sqlquery &= " poltermto >=?)"
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim cmdDoc As New OleDb.OleDbCommand(sqlquery, cn)
        ' Mid(xDOC, 7, 4) takes characters 7 to 10, so a value laid out like 15/06/2005 yields
        ' 2005. Val gives 0 for text that is not numeric, and that 0 is then used as the year.
        cmdDoc.Parameters.AddWithValue("?", Val(Mid(xDOC, 7, 4)))
        ' The ? marks are bound by position, not by name, so these six values must stay in the
        ' order of the placeholders; xsa and xpolterm each appear twice, once for the lower bound
        ' and once for the upper bound.
        cmdDoc.Parameters.AddWithValue("?", Convert.ToString(AorJ))
        cmdDoc.Parameters.AddWithValue("?", Val(xsa))
        cmdDoc.Parameters.AddWithValue("?", Val(xsa))
        cmdDoc.Parameters.AddWithValue("?", Val(xpolterm))
        cmdDoc.Parameters.AddWithValue("?", Val(xpolterm))
        dr = cmdDoc.ExecuteReader
        ' Only the first row is read, so if ranges overlap and several rows match, the rate used
        ' depends on the row order the database returns, since the query has no ORDER BY.
        dr.Read()
        ' With no match the DOC rate falls back to 0, which makes the final difference negative
        ' whenever a FUP rate is found.
        If Not dr.HasRows Then
            Dim strArr As String() = {"No Vested Bonus in Table Endowment Year =", Mid(xDOC, 7, 4), "", "", "-", xpolterm, "-", xppt, ""}
            VBonDOC = 0.0
        Else
            VBonDOC = dr("bonusAmount")
        End If
        cn.Close()

        ''Finding DOFU vested bonus 
        VBonFUP = 0.0
        ' VBonFUP is reset before this test, so a FUP year of 2012 or later subtracts nothing.
        ' Mid(xfup, 4, 4) reads characters 4 to 7, such as 2010 from 06/2010. An empty or
        ' non-numeric xfup gives 0, which is below 2012 and still runs the lookup with year 0.
        If Val(Mid(xfup, 4, 4)) < 2012 Then

            sqlquery = "select BonusAmount from  bonusrates02 where "
            sqlquery &= "( Commyear=?) and ("
            sqlquery &= " commmonth =?) and ("
            sqlquery &= " SAfrom <=? and "
            sqlquery &= " SAto >=? and "
            sqlquery &= " poltermfrom <=? and "
            sqlquery &= " poltermto >=?)"
            ' The connection was closed after the first lookup, so it is reopened here.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim cmd As OleDbCommand = New OleDbCommand(sqlquery, cn)
            cmd.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            cmd.Parameters.AddWithValue("?", Convert.ToString(AorJ))
            cmd.Parameters.AddWithValue("?", Val(xsa))
            cmd.Parameters.AddWithValue("?", Val(xsa))
            cmd.Parameters.AddWithValue("?", Val(xpolterm))
            cmd.Parameters.AddWithValue("?", Val(xpolterm))
            Dim dr1 As OleDbDataReader = cmd.ExecuteReader
            dr1.Read()

            ' A null BonusAmount converts to an empty string, so it is treated like a missing row
            ' and VBonFUP stays 0.
            If Not dr1.HasRows OrElse (dr1("BONUSaMOUNT").ToString = "") Then
                Dim strArr As String() = {"No Vested Bonus in Table Endowment Year =", Mid(xfup, 4, 4), "", "", "-", xpolterm, "-", xppt, "", ""}
            Else
                VBonFUP = dr1("bonusamount")
            End If
            dr1.Close()
            dr1 = Nothing

            cmd.Dispose()
            cmd = Nothing
            cn.Close()
        End If
        'bonus
        cn.Dispose()
        cn = Nothing
        ' With VBonDOC 450, VBonFUP 300 and xsa 50000 this gives (450 - 300) * 50000 / 1000 =
        ' 7500, stored as the text 7500.
        VestedBonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString


    End Sub

    ''' <summary>
    ''' Uses the same two-step lookup as CalBonusFromTable02 against bonusrates03, with the same
    ''' parameter order; the range tests are only split into separate bracketed conditions.
    ''' </summary>
    Public Shared Sub CalBonusFromTable03(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim cn As New OleDb.OleDbConnection(Module8.u.strConnXLDB)
        Dim dr As OleDb.OleDbDataReader
        Dim sqlquery As String = ""

        sqlquery = "select BonusAmount from bonusrates03 where "
        sqlquery &= "( Commyear=?) and ("
        sqlquery &= " commmonth =?) and ("
        sqlquery &= " safrom <=? ) and ( "
        sqlquery &= " sato >=?) and ("
        sqlquery &= " poltermfrom <=?) and ("
        sqlquery &= " poltermto >=?)"
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim cmdDoc As New OleDb.OleDbCommand(sqlquery, cn)
        cmdDoc.Parameters.AddWithValue("?", Val(Mid(xDOC, 7, 4)))
        cmdDoc.Parameters.AddWithValue("?", Convert.ToString(AorJ))
        cmdDoc.Parameters.AddWithValue("?", Val(xsa))
        cmdDoc.Parameters.AddWithValue("?", Val(xsa))
        cmdDoc.Parameters.AddWithValue("?", Val(xpolterm))
        cmdDoc.Parameters.AddWithValue("?", Val(xpolterm))
        dr = cmdDoc.ExecuteReader
        dr.Read()
        If Not dr.HasRows Then
            Dim strArr As String() = {"No Vested Bonus in Table Endowment Year =", Mid(xDOC, 7, 4), "", "", "-", xpolterm, "-", xppt, "", ""}
            VBonDOC = 0.0
        Else
            VBonDOC = dr("bonusAmount")
        End If
        ' VBonFUP is cleared before the FUP year test, so a FUP year of 2012 or later subtracts
        ' nothing.
        VBonFUP = 0.0

        ''Finding DOFU vested bonus 

        cn.Close()


        ' Only FUP years before 2012 read a second rate, as in CalBonusFromTable02.
        If Val(Mid(xfup, 4, 4)) < 2012 Then

            sqlquery = "select BonusAmount from  bonusrates03 where "
            sqlquery &= "( Commyear=?) and ("
            sqlquery &= " commmonth =?) and ("
            sqlquery &= " safrom <=?) and ("
            sqlquery &= " sato >=? ) and ("
            sqlquery &= " poltermfrom <=?) and ("
            sqlquery &= " poltermto >=?)"
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim cmd As OleDbCommand = New OleDbCommand(sqlquery, cn)
            cmd.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            cmd.Parameters.AddWithValue("?", Convert.ToString(AorJ))
            cmd.Parameters.AddWithValue("?", Val(xsa))
            cmd.Parameters.AddWithValue("?", Val(xsa))
            cmd.Parameters.AddWithValue("?", Val(xpolterm))
            cmd.Parameters.AddWithValue("?", Val(xpolterm))
            Dim dr1 As OleDbDataReader = cmd.ExecuteReader
            dr1.Read()

            ' A missing row or a null amount leaves VBonFUP at 0.
            If Not dr1.HasRows OrElse (dr1("BONUSaMOUNT").ToString = "") Then
                Dim strArr As String() = {"No Vested Bonus in Table Endowment Year =", Mid(xfup, 4, 4), "", "", "-", xpolterm, "-", xppt, "", ""}
            Else
                VBonFUP = dr1("bonusamount")
            End If
            dr1.Close()
            dr1.Dispose()

            'bonus
            cmd.Dispose()
            cmd = Nothing
            cn.Close()

        End If

        ' Only the two rates and xsa feed this result, so computing it before the connection is
        ' disposed changes nothing.
        VestedBonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString
        cn.Dispose()
        cn = Nothing

    End Sub

    ''' <summary>
    ''' The bonusrates04 query has no sum assured conditions, so only year, month and policy term
    ''' select the rate; xsa enters only the final multiplication.
    ''' </summary>
    Public Shared Sub CalBonusFromTable04(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim cn As New OleDb.OleDbConnection(Module8.u.strConnXLDB)
        Dim dr As OleDb.OleDbDataReader
        Dim sqlquery As String = ""
        sqlquery = "select BonusAmount from bonusrates04 where "
        sqlquery &= "( Commyear=?) and ("
        sqlquery &= " commmonth =?) and ("
        sqlquery &= " poltermfrom <=? and "
        sqlquery &= " poltermto >=?)"
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim cmdDoc As New OleDb.OleDbCommand(sqlquery, cn)
        cmdDoc.Parameters.AddWithValue("?", Val(Mid(xDOC, 7, 4)))
        cmdDoc.Parameters.AddWithValue("?", Convert.ToString(AorJ))
        ' There are only four parameters here, matching the four ? marks; adding sum assured
        ' values would shift every later binding.
        cmdDoc.Parameters.AddWithValue("?", Val(xpolterm))
        cmdDoc.Parameters.AddWithValue("?", Val(xpolterm))
        dr = cmdDoc.ExecuteReader
        dr.Read()
        If Not dr.HasRows Then
            Dim strArr As String() = {"No Vested Bonus in Table Endowment Year =", Mid(xDOC, 7, 4), "", "", "-", xpolterm, "-", xppt, "", ""}
            VBonDOC = 0.0
        Else
            VBonDOC = dr("bonusAmount")
        End If
        cn.Close()

        ''Finding DOFU vested bonus 
        VBonFUP = 0.0
        ' The same pre-2012 rule as the other two subs decides whether a FUP rate is read.
        If Val(Mid(xfup, 4, 4)) < 2012 Then

            sqlquery = "select BonusAmount from  bonusrates04 where "
            sqlquery &= "( Commyear=?) and ("
            sqlquery &= " commmonth =?) and ("
            sqlquery &= " poltermfrom <=? and "
            sqlquery &= " poltermto >=?)"
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim cmd As OleDbCommand = New OleDbCommand(sqlquery, cn)
            cmd.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            cmd.Parameters.AddWithValue("?", Convert.ToString(AorJ))
            cmd.Parameters.AddWithValue("?", Val(xpolterm))
            cmd.Parameters.AddWithValue("?", Val(xpolterm))
            Dim dr1 As OleDbDataReader = cmd.ExecuteReader
            dr1.Read()

            ' A null amount is treated like a missing row, leaving VBonFUP at 0.
            If Not dr1.HasRows OrElse (dr1("BONUSaMOUNT").ToString = "") Then
                Dim strArr As String() = {"No Vested Bonus in Table Endowment Year =", Mid(xfup, 4, 4), "", "", "-", xpolterm, "-", xppt, "", ""}
            Else
                VBonFUP = dr1("bonusamount")
            End If
            dr1.Close()
            dr1 = Nothing
            cmd.Dispose()
            cmd = Nothing
            cn.Close()
        End If
        'bonus

        VestedBonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString

        cn.Dispose()
        cn = Nothing

    End Sub



End Class
