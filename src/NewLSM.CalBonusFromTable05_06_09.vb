' Computes a vested bonus per thousand of sum assured from one of three rate tables. Each
' procedure first looks up BonusAmount for the year in xDOC, the month code AorJ and the band
' containing xpolterm, and stores it in VBonDOC. When the year in xfup is before 2012, it repeats
' the lookup for that year into VBonFUP. The difference times xsa over 1000 is written as text to
' vestedbonus. VBonDOC, VBonFUP and vestedbonus are shared form state, so callers read vestedbonus
' after the call.
Imports System.Data.OleDb
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Queries bonusrates05, whose term band columns are poltermfrom and poltermto.
    ''' </summary>
    Private Sub CalBonusFromTable05(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim cn As New OleDbConnection(m.strConnXLDB)
        Dim Strc As String = ""

        Strc = "select BonusAmount from bonusrates05 where "
        ' Mid(xDOC, 7, 4) takes characters 7 to 10, so '15/03/2005' gives 2005. Val yields 0 for
        ' non-numeric text, and that year then matches no row.
        Strc = Strc & "( Commyear=" & Val(Mid(xDOC, 7, 4)) & ") and ("
        ' AorJ is compared as text, with single quotes doubled so a quote inside it cannot end the
        ' literal.
        Strc = Strc & " commmonth =" & "'" & Replace(CStr(AorJ), "'", "''") & "'" & ") and ("
        ' The two bounds pick the row whose range contains xpolterm. For example, term 20 matches
        ' a row with from 16 and to 20.
        Strc = Strc & " poltermfrom <=" & Val(xpolterm) & " and "
        Strc = Strc & " poltermto >=" & Val(xpolterm) & ")"

        Try
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim Dtr As OleDbDataReader = New OleDbCommand(Strc, cn).ExecuteReader
        ' Only the first row is read, so if bands overlap the first row returned wins. HasRows
        ' still reports whether any row came back, even though Read ran first.
        Dtr.Read()
        If Not Dtr.HasRows Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) & "Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text, vbInformation, m.strCompany)
            ' A missing rate shows a message and counts as zero, so the result becomes zero minus
            ' the paid-up rate instead of stopping.
            VBonDOC = 0
        Else
            VBonDOC = Dtr("bonusAmount")
        End If
        ' Resetting VBonFUP keeps a value from an earlier call out of this result when the second
        ' lookup is skipped.
        VBonFUP = 0
        Finally
            cn.Close()
        End Try
        ' Mid(xfup, 4, 4) takes characters 4 to 7, so '03/2008' gives 2008. For 2012 or later,
        ' nothing is deducted.
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            Strc = "select BonusAmount from  bonusrates05 where "
            Strc = Strc & "( Commyear=" & Val(Mid(xfup, 4, 4)) & ") and ("
            Strc = Strc & " commmonth =" & "'" & Replace(CStr(AorJ), "'", "''") & "'" & ") and ("
            Strc = Strc & " poltermfrom <=" & Val(xpolterm) & " and "
            Strc = Strc & " poltermto >=" & Val(xpolterm) & ")"

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim scm As New OleDbCommand(Strc, cn)
            Dim Dtr01 As OleDbDataReader = scm.ExecuteReader
            Dtr01.Read()
            ' In this table, a missing row for the xfup year silently counts as zero. A row with
            ' an empty BonusAmount shows the message and leaves VBonFUP at zero.
            If Not Dtr01.HasRows Then
                VBonFUP = 0
            ElseIf Dtr01("BONUSaMOUNT").ToString = "" Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & "Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text, vbInformation, m.strCompany)
            Else
                VBonFUP = Dtr01("bonusamount")
            End If
            Dtr01.Close()
            Dtr01 = Nothing
            scm.Dispose()
            scm = Nothing
            cn.Close()
        End If
        ' For example, VBonDOC 450, VBonFUP 300 and xsa 100000 give 150 * 100000 / 1000 = 15000,
        ' stored as text.
        vestedbonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString

        cn.Dispose()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Follows the same steps against bonusrates06, but xpolterm is matched against the pptfrom and
    ''' pptto band, and the first lookup has no Try block.
    ''' </summary>
    Private Sub CalBonusFromTable06(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim cn As New OleDbConnection(m.strConnXLDB)
        Dim Strc As String = ""

        Strc = "select Bonusamount from bonusrates06 where "
        Strc = Strc & "( Commyear=" & Val(Mid(xDOC, 7, 4)) & ") and ("
        Strc = Strc & " commmonth =" & "'" & Replace(CStr(AorJ), "'", "''") & "'" & ") and ("
        Strc = Strc & " pptfrom <=" & Val(xpolterm) & ") and ("
        Strc = Strc & " pptto >=" & Val(xpolterm) & ")"

        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim Dtr As OleDbDataReader = New OleDbCommand(Strc, cn).ExecuteReader
        Dtr.Read()
        If Not Dtr.HasRows Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) & "Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text, vbInformation, m.strCompany)
            VBonDOC = 0
        Else
            VBonDOC = Dtr("bonusamount")
        End If
        VBonFUP = 0
        cn.Close()
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            Strc = "select Bonusamount from  bonusrates06 where "
            Strc = Strc & "( Commyear=" & Val(Mid(xfup, 4, 4)) & ") and ("
            Strc = Strc & " commmonth =" & "'" & Replace(CStr(AorJ), "'", "''") & "'" & ") and ("
            Strc = Strc & " pptfrom <=" & Val(xpolterm) & ") and ("
            Strc = Strc & " pptto >=" & Val(xpolterm) & ")"

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim scm As New OleDbCommand(Strc, cn)
            Dim Dtr01 As OleDbDataReader = scm.ExecuteReader
            Dtr01.Read()
            ' As in the 05 variant, no row means a silent zero, while an empty amount shows the
            ' message.
            If Not Dtr01.HasRows Then
                VBonFUP = 0
            Else
                If Dtr01("BONUSamount").ToString = "" Then
                    MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & "Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text, vbInformation, m.strCompany)
                Else
                    VBonFUP = Dtr01("bonusamount")
                End If
            End If
            Dtr01.Close()
            Dtr01 = Nothing
            scm.Dispose()
            scm = Nothing
            cn.Close()
        End If
        vestedbonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString

        cn.Dispose()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Follows the same steps against bonusrates09 with band columns pptfr and pptto. Unlike the
    ''' other two, a missing row for the xfup year shows the message, and VBonFUP stays at the zero
    ''' set earlier.
    ''' </summary>
    Private Sub CalBonusFromTable09(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        'to cal VestedBonus
        Dim cn As New OleDbConnection(m.strConnXLDB)
        Dim Strc As String = ""

        Strc = "select BonusAmount from bonusrates09 where "
        Strc = Strc & "( Commyear=" & Val(Mid(xDOC, 7, 4)) & ") and ("
        Strc = Strc & " commmonth =" & "'" & Replace(CStr(AorJ), "'", "''") & "'" & ") and ("
        Strc = Strc & " pptfr <=" & Val(xpolterm) & " and "
        Strc = Strc & " pptto >=" & Val(xpolterm) & ")"

        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim Dtr As OleDbDataReader = New OleDbCommand(Strc, cn).ExecuteReader
        Dtr.Read()
        If Not Dtr.HasRows Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) & "Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text, vbInformation, m.strCompany)
            VBonDOC = 0
        Else
            VBonDOC = Dtr("bonusAmount")
        End If
        VBonFUP = 0
        cn.Close()
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            Strc = "select BonusAmount from  bonusrates09 where "
            Strc = Strc & "( Commyear=" & Val(Mid(xfup, 4, 4)) & ") and ("
            Strc = Strc & " commmonth =" & "'" & Replace(CStr(AorJ), "'", "''") & "'" & ") and ("
            Strc = Strc & " pptfr <=" & Val(xpolterm) & " and "
            Strc = Strc & " pptto >=" & Val(xpolterm) & ")"

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim scm As New OleDbCommand(Strc, cn)
            Dim Dtr01 As OleDbDataReader = scm.ExecuteReader
            Dtr01.Read()
            If Not Dtr01.HasRows Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & "Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text, vbInformation, m.strCompany)
            Else
                VBonFUP = Dtr01("bonusamount")
            End If
            Dtr01.Close()
            Dtr01 = Nothing
            scm.Dispose()
            scm = Nothing
            cn.Close()
        End If
        ' A negative result is possible when the paid-up year's rate exceeds the commencement
        ' year's rate or the first lookup found nothing.
        vestedbonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString

        cn.Dispose()
        cn = Nothing
    End Sub
End Class
