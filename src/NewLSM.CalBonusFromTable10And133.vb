' Computes an entry age from separate birth and commencement date parts, and a vested bonus for a
' sum assured from per-1000 bonus rates held in two OleDb tables. Each bonus routine reads the
' rate for the commencement year, taken from a dd/mm/yyyy string. When the follow-up year, taken
' from an mm/yyyy string, is before 2012, it subtracts that year's rate, and the difference
' becomes vestedbonus. CalFUPforBonusCalculation builds an mm/yyyy string in the same shape the
' bonus routines read from xfup. Inputs and results pass through shared form fields such as
' VBonDOC, VBonFUP, EntryAge805, FUPforBonusCal and vestedbonus.
Imports System.Data.OleDb

Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Borrows 30 days per month and 12 months per year, and writes the borrow back into the DOC
    ''' fields, so they hold adjusted values afterwards. Example: DOB 15/08/1990 and DOC 10/03/2020
    ''' give day 40-15=25, month 14-8=6, year 2019-1990=29, which rounds up to 30.
    ''' </summary>
    Private Sub CalEntryAge805()
        Dim Agedd As Integer = 0
        Dim Agemm As Integer = 0
        Dim Ageyyyy As Integer = 0
        If DOCdd805 < DOBdd805 Then
            DOCdd805 = DOCdd805 + 30
            DOCmm805 = DOCmm805 - 1
        End If
        Agedd = DOCdd805 - DOBdd805
        If DOCmm805 < DOBmm805 Then
            DOCmm805 = DOCmm805 + 12
            DOCyyyy805 = DOCyyyy805 - 1
        End If
        Agemm = DOCmm805 - DOBmm805
        Ageyyyy = DOCyyyy805 - DOByyyy805
        ' Rounds up only for ages above 18 and only when more than 5 months have passed.
        If Ageyyyy > 18 Then
            If Agemm > 5 Then Ageyyyy = Ageyyyy + 1
        End If
        EntryAge805 = Ageyyyy
    End Sub

    ''' <summary>
    ''' Matches on commencement year, a month column compared with AorJ as text, and the premium
    ''' paying term lying within apfr..apto.
    ''' </summary>
    Private Sub CalBonusFromTable10(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim cn As New OleDbConnection(m.strConnXLDB)
        Dim cmd As OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        Dim sql As String = ""
        sql = "select BonusAmount from bonusrates10 where "
        sql = sql & "( Commyear=?) and ("
        sql = sql & " commmonth =?) and ("
        sql = sql & " apfr <=? and "
        sql = sql & " apto >=?)"

        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand(sql, cn)
        ' OleDb parameters bind by position, so this order must follow the ? placeholders; xppt
        ' fills both range bounds.
        cmd.Parameters.AddWithValue("?", Val(Mid(xDOC, 7, 4)))
        cmd.Parameters.AddWithValue("?", CStr(AorJ))
        cmd.Parameters.AddWithValue("?", Val(xppt))
        cmd.Parameters.AddWithValue("?", Val(xppt))
        dr = cmd.ExecuteReader
        ' Only the first matching row is used; with no rows, VBonDOC falls back to 0 after the
        ' message.
        dr.Read()
        If dr.HasRows = False Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) & _
                " Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text _
                , MsgBoxStyle.Information, m.strCompany)
            VBonDOC = 0

        Else
            VBonDOC = dr.Item("bonusAmount")
        End If
        ' Reset here so that a follow-up year of 2012 or later subtracts nothing and the whole
        ' commencement rate vests.
        VBonFUP = 0
        cn.Close()

        ' xfup is mm/yyyy, so characters 4-7 hold the year.
        If Val(Mid(xfup, 4, 4)) < 2012 Then 'endowment year
            sql = "select BonusAmount from  bonusrates10 where "
            sql = sql & "( Commyear=?) and ("
            sql = sql & " commmonth =?) and ("
            sql = sql & " apfr <=? and "
            sql = sql & " apto >=?)"

            If cn.State = ConnectionState.Closed Then cn.Open()
            cmd = New OleDbCommand(sql, cn)
            cmd.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            cmd.Parameters.AddWithValue("?", CStr(AorJ))
            cmd.Parameters.AddWithValue("?", Val(xppt))
            cmd.Parameters.AddWithValue("?", Val(xppt))
            dr = cmd.ExecuteReader
            dr.Read()
            If dr.HasRows = False Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & _
                " Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text _
                , MsgBoxStyle.Information, m.strCompany)


            Else
                VBonFUP = dr.Item("bonusamount")
            End If
            dr.Close()
            dr = Nothing
            cmd.Dispose()
            cmd = Nothing

            cn.Close()
        End If

        ' Example: VBonDOC 500, VBonFUP 120 and xsa 100000 give 380*100000/1000 = 38000, stored as
        ' text.
        vestedbonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString


        cn.Dispose()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Same flow as the table 10 routine, but rows are chosen by the policy term lying within
    ''' poltermfrom..poltermto.
    ''' </summary>
    Private Sub CalBonusFromTable133(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim cn As New OleDbConnection(m.strConnXLDB)
        Dim cmd As OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        Dim sql As String = ""
        sql = "select BonusAmount from bonusrates133 where "
        sql = sql & "( Commyear=?) and ("
        sql = sql & " commmonth =?) and ("

        sql = sql & " poltermfrom <=?) and ("
        sql = sql & " poltermto >=?)"

        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand(sql, cn)
        cmd.Parameters.AddWithValue("?", Val(Mid(xDOC, 7, 4)))
        cmd.Parameters.AddWithValue("?", CStr(AorJ))
        cmd.Parameters.AddWithValue("?", Val(xpolterm))
        cmd.Parameters.AddWithValue("?", Val(xpolterm))
        dr = cmd.ExecuteReader
        dr.Read()
        If dr.HasRows = False Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) & _
                " Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text _
                , MsgBoxStyle.Information, m.strCompany)
            VBonDOC = 0

        Else
            VBonDOC = dr.Item("bonusAmount")
        End If
        VBonFUP = 0
        cn.Close()

        If Val(Mid(xfup, 4, 4)) < 2012 Then 'endowment year
            sql = "select BonusAmount from  bonusrates133 where "
            sql = sql & "( Commyear=?) and ("
            sql = sql & " commmonth =?)"
            sql = sql & "  and ("
            sql = sql & " poltermfrom <=?) and ("
            sql = sql & " poltermto >=?)"


            If cn.State = ConnectionState.Closed Then cn.Open()
            cmd = New OleDbCommand(sql, cn)
            cmd.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            cmd.Parameters.AddWithValue("?", CStr(AorJ))
            cmd.Parameters.AddWithValue("?", Val(xpolterm))
            cmd.Parameters.AddWithValue("?", Val(xpolterm))
            dr = cmd.ExecuteReader
            dr.Read()
            ' An empty BonusAmount is also treated as missing, which leaves VBonFUP at 0.
            If dr.HasRows = False OrElse dr("BONUSaMOUNT").ToString = "" Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & _
                    " Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text _
                    , MsgBoxStyle.Information, m.strCompany)
            Else
                VBonFUP = dr.Item("bonusamount")
            End If
            dr.Close()
            dr = Nothing
            cmd.Dispose()
            cmd = Nothing

            cn.Close()
        End If

        vestedbonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString


        cn.Dispose()
        cn = Nothing
    End Sub


    ''' <summary>
    ''' Steps yearly anniversaries of the commencement date until one falls after today or xPolTerm
    ''' steps have run.
    ''' </summary>
    Private Sub CalFUPforBonusCalculation(ByVal xPolTerm, ByVal xDOC)
        Dim xPeriod As Integer = 0
        ' Day and month are zero-padded below so that the yyyymmdd text comparison orders dates
        ' correctly.
        Dim chkdd As String = Today.Day
        Dim chkmm As String = Today.Month
        Dim chkyyyy As String = Today.Year
        Dim xdd As String
        Dim xmm As String
        Dim xyyyy As String

        If Len(chkdd) < 2 Then chkdd = "0" & chkdd
        If Len(chkmm) < 2 Then chkmm = "0" & chkmm

        xdd = Mid(xDOC, 1, 2)
        xmm = Mid(xDOC, 4, 2)
        xyyyy = Mid(xDOC, 7, 4)


        Do While xPeriod < xPolTerm
            xPeriod = xPeriod + 1
            ' Adding 12 and taking 12 back always keeps the month and advances the year by one.
            xmm = Val(xmm) + 12
            If Val(xmm) > 12 Then
                xmm = Val(xmm) - 12
                xyyyy = Val(xyyyy) + 1
            End If

            If Len(xdd) < 2 Then xdd = "0" & xdd
            If Len(xmm) < 2 Then xmm = "0" & xmm

            ' Example: DOC 05/07/2015 with today 01/03/2018 gives 20160705, then 20170705, then
            ' 20180705, which is past 20180301, so the result is 07/2018.
            If xyyyy & xmm & xdd > chkyyyy & chkmm & chkdd Then Exit Do
        Loop

        FUPforBonusCal = xmm & "/" & xyyyy
    End Sub
End Class
