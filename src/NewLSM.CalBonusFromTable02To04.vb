' Looks up bonus rates per 1000 of sum assured in the bonusrates02, bonusrates03 and bonusrates04
' tables and turns them into a vested bonus amount. Each method runs the same parameterized query
' against one OleDb connection up to two times. The first run uses the year taken from xDOC. The
' second runs only when the year taken from xfup is before 2012. The two rates land in the form
' fields VBonDOC and VBonFUP, and their difference scaled by sum assured is written to the
' vestedbonus field as a string. A missing rate shows a message box and counts as zero, and the
' calculation still goes on.
Imports System.Data.OleDb

Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

#Region "Cal First Vested Bonus DOC and FUP Year from tables"
    ''' <summary>
    ''' Works out vestedbonus from bonusrates02, matching on the commencement year, the month in
    ''' AorJ, a sum-assured band and a policy-term band.
    ''' </summary>
    Private Sub CalBonusFromTable02(ByVal xsa As Object, ByVal xpolterm As Object, ByVal xDOC As Object, ByVal xfup As Object, ByVal AorJ As Object, ByVal xppt As Object)
        Dim cn As OleDbConnection = New OleDbConnection(m.strConnXLDB)

        Dim rwCalYear As OleDbDataReader = Nothing
        Dim strCalYear As String = ""

        ' A row matches when xsa lies between SAfrom and SAto and xpolterm lies between
        ' poltermfrom and poltermto, with both ends inclusive.
        strCalYear = "select BonusAmount from bonusrates02 where "
        strCalYear = strCalYear & "( Commyear=?" & ") and ("
        strCalYear = strCalYear & " commmonth =?)" & " and (" & _
                      " SAfrom <=?" & " and " & _
                     " SAto >=?" & " and " & _
                        " poltermfrom <=?" & " and " & _
                              " poltermto >=?" & ")"

        ' Only this first lookup is guarded: on any failure the connection is disposed and the
        ' exception is rethrown to the caller.
        Try
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmdCalYear As New OleDbCommand(strCalYear, cn)
        ' OleDb binds "?" placeholders by position, so these six values must be added in the same
        ' order as the placeholders in the SQL. For example, "15/03/2005" gives Mid(...,7,4) =
        ' "2005" and the value 2005; text that is not numeric gives Val = 0, which matches no
        ' year.
        cmdCalYear.Parameters.AddWithValue("@Commyear", Val(Mid(xDOC, 7, 4)))
        cmdCalYear.Parameters.AddWithValue("@commmonth", Convert.ToString(AorJ))
        cmdCalYear.Parameters.AddWithValue("@SAfrom", Val(xsa))
        cmdCalYear.Parameters.AddWithValue("@SAto", Val(xsa))
        cmdCalYear.Parameters.AddWithValue("@poltermfrom", Val(xpolterm))
        cmdCalYear.Parameters.AddWithValue("@poltermto", Val(xpolterm))
        rwCalYear = cmdCalYear.ExecuteReader
        ' Only the first matching row is read; any further matches are ignored.
        rwCalYear.Read()

        ' With no match, the rate for this year is taken as 0, so the result becomes minus the FUP
        ' rate times the sum assured.
        If Not rwCalYear.HasRows Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) & "Plan:" & Me.cmbPlanCode.Text & "-" & Me.cmbPolTerm.Text & "-" & Me.cmbPPT.Text, MsgBoxStyle.Information, m.strCompany)
            VBonDOC = 0
        Else
            VBonDOC = rwCalYear("bonusAmount")
        End If
        cn.Close()
        Catch
            cn.Dispose()
            Throw
        End Try

        ' Reset before the branch so that, for an FUP year of 2012 or later, nothing is subtracted
        ' from the DOC rate.
        VBonFUP = 0

        ' The year comes from characters 4 to 7 of xfup; for example, "03/2008" gives 2008, which
        ' is below 2012, so the FUP rate is looked up.
        If Val(Mid(xfup, 4, 4)) < 2012 Then

            Dim rw As OleDbDataReader = Nothing
            Dim strsql As String = ""

            strsql = "select BonusAmount from  bonusrates02 where "
            strsql = strsql & "( Commyear=?" & ") and ("
            strsql = strsql & " commmonth =?)" & " and (" & _
                              " SAfrom <=?" & " and " & _
                             " SAto >=?" & " and " & _
                                " poltermfrom <=?" & " and " & _
                                      " poltermto >=?" & ")"

            ' The connection was closed after the first lookup, so this check reopens it for the
            ' second query.
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim myc As New OleDbCommand(strsql, cn)
            myc.Parameters.AddWithValue("@Commyear", Val(Mid(xfup, 4, 4)))
            myc.Parameters.AddWithValue("@commmonth", Convert.ToString(AorJ))
            myc.Parameters.AddWithValue("@SAfrom", Val(xsa))
            myc.Parameters.AddWithValue("@SAto", Val(xsa))
            myc.Parameters.AddWithValue("@poltermfrom", Val(xpolterm))
            myc.Parameters.AddWithValue("@poltermto", Val(xpolterm))
            rw = myc.ExecuteReader
            rw.Read()

            ' A row whose BonusAmount is null converts to an empty string and is treated like a
            ' missing row, which leaves VBonFUP at 0.
            If Not rw.HasRows OrElse rw("BONUSaMOUNT").ToString = "" Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & "Plan:" & Me.cmbPlanCode.Text & "-" & Me.cmbPolTerm.Text & "-" & Me.cmbPPT.Text, MsgBoxStyle.Information, m.strCompany)
            Else
                VBonFUP = rw("bonusamount")
            End If
            rw.Close()
            rw = Nothing
            myc.Dispose()
            myc = Nothing

            cn.Close()
        End If
        cn.Dispose()
        cn = Nothing

        ' Example: VBonDOC = 350, VBonFUP = 120 and xsa = 100000 give (230 × 100000) / 1000 =
        ' 23000, stored as "23000".
        vestedbonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString
    End Sub

    ''' <summary>
    ''' Same two-step lookup as CalBonusFromTable02, but against bonusrates03, and without the
    ''' Try/Catch around the first query.
    ''' </summary>
    Private Sub CalBonusFromTable03(ByVal xsa As Object, ByVal xpolterm As Object, ByVal xDOC As Object, ByVal xfup As Object, ByVal AorJ As Object, ByVal xppt As Object)
        Dim cn As OleDbConnection = New OleDbConnection(m.strConnXLDB)

        Dim rwCalYear As OleDbDataReader = Nothing
        Dim strCalYear As String = ""

        strCalYear = "select BonusAmount from bonusrates03 where "
        strCalYear = strCalYear & "( Commyear=?" & ") and ("
        strCalYear = strCalYear & " commmonth =?)" & " and (" & _
                      " safrom <=?" & " ) and ( " & _
                     " sato >=?" & ") and (" & _
                        " poltermfrom <=?" & ") and (" & _
                              " poltermto >=?" & ")"

        ' Without a Try here, a failed open or query leaves the connection undisposed and the
        ' exception goes straight to the caller.
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmdCalYear As New OleDbCommand(strCalYear, cn)
        cmdCalYear.Parameters.AddWithValue("@Commyear", Val(Mid(xDOC, 7, 4)))
        cmdCalYear.Parameters.AddWithValue("@commmonth", Convert.ToString(AorJ))
        cmdCalYear.Parameters.AddWithValue("@safrom", Val(xsa))
        cmdCalYear.Parameters.AddWithValue("@sato", Val(xsa))
        cmdCalYear.Parameters.AddWithValue("@poltermfrom", Val(xpolterm))
        cmdCalYear.Parameters.AddWithValue("@poltermto", Val(xpolterm))
        rwCalYear = cmdCalYear.ExecuteReader
        rwCalYear.Read()

        If Not rwCalYear.HasRows Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) & "Plan:" & Me.cmbPlanCode.Text & "-" & Me.cmbPolTerm.Text & "-" & Me.cmbPPT.Text, MsgBoxStyle.Information, m.strCompany)
            VBonDOC = 0
        Else
            VBonDOC = rwCalYear("bonusAmount")
        End If
        ' VBonFUP is reset before the connection closes; the order does not affect the result, but
        ' it must happen before the year test below.
        VBonFUP = 0
        cn.Close()

        If Val(Mid(xfup, 4, 4)) < 2012 Then

            Dim rw As OleDbDataReader = Nothing
            Dim strsql As String = ""

            strsql = "select BonusAmount from  bonusrates03 where "
            strsql = strsql & "( Commyear=?" & ") and ("
            strsql = strsql & " commmonth =?)" & " and (" & _
                              " safrom <=?" & ") and (" & _
                             " sato >=?" & " ) and (" & _
                                " poltermfrom <=?" & ") and (" & _
                                      " poltermto >=?" & ")"

            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim myc As New OleDbCommand(strsql, cn)
            myc.Parameters.AddWithValue("@Commyear", Val(Mid(xfup, 4, 4)))
            myc.Parameters.AddWithValue("@commmonth", Convert.ToString(AorJ))
            myc.Parameters.AddWithValue("@safrom", Val(xsa))
            myc.Parameters.AddWithValue("@sato", Val(xsa))
            myc.Parameters.AddWithValue("@poltermfrom", Val(xpolterm))
            myc.Parameters.AddWithValue("@poltermto", Val(xpolterm))
            rw = myc.ExecuteReader
            rw.Read()

            ' A null or absent FUP rate leaves VBonFUP at 0, so the whole DOC rate counts toward
            ' the bonus.
            If Not rw.HasRows OrElse rw("BONUSaMOUNT").ToString = "" Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & "Plan:" & Me.cmbPlanCode.Text & "-" & Me.cmbPolTerm.Text & "-" & Me.cmbPPT.Text, MsgBoxStyle.Information, m.strCompany)
            Else
                VBonFUP = rw("bonusamount")
            End If
            rw.Close()
            rw.Dispose()
            myc.Dispose()
            myc = Nothing

            cn.Close()
        End If
        ' vestedbonus is computed here, before the connection is disposed, from the two field
        ' values set above.
        vestedbonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString
        cn.Dispose()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Works like the other two methods, but bonusrates04 rows are matched only on year, month and
    ''' policy term, so xsa affects only the final scaling.
    ''' </summary>
    Private Sub CalBonusFromTable04(ByVal xsa As Object, ByVal xpolterm As Object, ByVal xDOC As Object, ByVal xfup As Object, ByVal AorJ As Object, ByVal xppt As Object)
        Dim cn As OleDbConnection = New OleDbConnection(m.strConnXLDB)

        Dim rwCalYear As OleDbDataReader = Nothing
        Dim strCalYear As String = ""

        ' Only four placeholders appear here, so exactly four parameters follow, in the order
        ' year, month, term-from, term-to.
        strCalYear = "select BonusAmount from bonusrates04 where "
        strCalYear = strCalYear & "( Commyear=?" & ") and ("
        strCalYear = strCalYear & " commmonth =?)" & " and (" & _
                      " poltermfrom <=?" & " and " & _
                              " poltermto >=?" & ")"

        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmdCalYear As New OleDbCommand(strCalYear, cn)
        ' The year is again read from characters 7 to 10 of xDOC, and the month string from AorJ
        ' is compared as text with commmonth.
        cmdCalYear.Parameters.AddWithValue("@Commyear", Val(Mid(xDOC, 7, 4)))
        cmdCalYear.Parameters.AddWithValue("@commmonth", Convert.ToString(AorJ))
        cmdCalYear.Parameters.AddWithValue("@poltermfrom", Val(xpolterm))
        cmdCalYear.Parameters.AddWithValue("@poltermto", Val(xpolterm))
        rwCalYear = cmdCalYear.ExecuteReader
        rwCalYear.Read()

        If Not rwCalYear.HasRows Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) & "Plan:" & Me.cmbPlanCode.Text & "-" & Me.cmbPolTerm.Text & "-" & Me.cmbPPT.Text, MsgBoxStyle.Information, m.strCompany)
            VBonDOC = 0
        Else
            VBonDOC = rwCalYear("bonusAmount")
        End If
        cn.Close()

        VBonFUP = 0

        ' The same cutoff of 2012 applies: for later FUP years the DOC rate alone makes up the
        ' bonus.
        If Val(Mid(xfup, 4, 4)) < 2012 Then

            Dim rw As OleDbDataReader = Nothing
            Dim strsql As String = ""

            strsql = "select BonusAmount from  bonusrates04 where "
            strsql = strsql & "( Commyear=?" & ") and ("
            strsql = strsql & " commmonth =?)" & " and (" & _
                              " poltermfrom <=?" & " and " & _
                                      " poltermto >=?" & ")"

            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim myc As New OleDbCommand(strsql, cn)
            myc.Parameters.AddWithValue("@Commyear", Val(Mid(xfup, 4, 4)))
            myc.Parameters.AddWithValue("@commmonth", Convert.ToString(AorJ))
            myc.Parameters.AddWithValue("@poltermfrom", Val(xpolterm))
            myc.Parameters.AddWithValue("@poltermto", Val(xpolterm))
            rw = myc.ExecuteReader
            rw.Read()

            If Not rw.HasRows OrElse rw("BONUSaMOUNT").ToString = "" Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & "Plan:" & Me.cmbPlanCode.Text & "-" & Me.cmbPolTerm.Text & "-" & Me.cmbPPT.Text, MsgBoxStyle.Information, m.strCompany)
            Else
                VBonFUP = rw("bonusamount")
            End If
            rw.Close()
            rw = Nothing
            myc.Dispose()
            myc = Nothing

            cn.Close()
        End If
        ' For example, a DOC rate of 80 with no FUP lookup and xsa = 50000 gives 80 × 50000 / 1000
        ' = 4000.
        vestedbonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString
        cn.Dispose()
        cn = Nothing
    End Sub
#End Region

End Class
