' Looks up per-thousand bonus amounts in three OleDb bonus-rate tables, works out an entry age
' from day, month and year fields, and finds the anniversary month and year used as FUP.
' CalBonusFromTable09, 10 and 133 follow one pattern. Each runs a query keyed on the DOC year.
' When the FUP year, in mm/yyyy form, is before 2012, it runs a second query for that year. It
' then scales the difference by the sum assured and writes it to VestedBonus as a string.
' CalFUPforBonusCalculation writes FUPforBonusCal in that same mm/yyyy layout, and CalEntryAge805
' adjusts the 805 date fields and sets EntryAge805.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the bonusrates09 row for the commencement year (characters 7-10 of xDOC as dd/mm/yyyy)
    ''' and commmonth = AorJ whose pptfr..pptto range contains xpolterm; xppt is not read here.
    ''' </summary>
    Private Sub CalBonusFromTable09(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim cnJ As New OleDbConnection(Module8.u.strConnXLDB)
        Dim drJ As OleDbDataReader
        Dim SQLStr As String = ""
        SQLStr = "select BonusAmount from bonusrates09 where "
        ' The DOC year is written into the SQL text, while the other filters use '?' placeholders.
        ' OleDb binds these by position, so the AddWithValue calls must stay in the order
        ' commmonth, lower bound, upper bound.
        SQLStr = SQLStr & "( Commyear=" & CStr(Val(Mid(xDOC, 7, 4))) & ") and ("
        SQLStr = SQLStr & " commmonth = ?) and ("
        SQLStr = SQLStr & " pptfr <= ? and "
        SQLStr = SQLStr & " pptto >= ?)"
        If cnJ.State = ConnectionState.Closed Then cnJ.Open()
        Dim CmdJ As New OleDbCommand(SQLStr, cnJ)
        CmdJ.Parameters.AddWithValue("?", CStr(AorJ))
        CmdJ.Parameters.AddWithValue("?", Val(xpolterm))
        CmdJ.Parameters.AddWithValue("?", Val(xpolterm))
        drJ = CmdJ.ExecuteReader
        ' If more than one range contains the term, only the first row read is used.
        drJ.Read()
        ' When no row matches, only a message is shown and VBonDOC stays 0.
        VBonDOC = 0
        If Not drJ.HasRows Then
            MsgBox("No Vested Bonus in Table Jeevan Anurag Year =" & Mid(xDOC, 7, 4) & "Plan:" & txtPlan.Text & "-" & txtPolTerm.Text & "-" & txtPPT.Text & "POL NO " & ComboPolicy.Text)
        Else
            VBonDOC = drJ("bonusAmount")
        End If
        VBonFUP = 0
        cnJ.Close()
        ' FUP is read as mm/yyyy, so characters 4-7 give its year. For example, "03/2010" gives
        ' 2010 and triggers a second lookup, while 2012 or later leaves VBonFUP at 0 so the whole
        ' DOC-year amount counts.
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            SQLStr = "select BonusAmount from  bonusrates09 where "
            SQLStr = SQLStr & "( Commyear= ?) and ("
            SQLStr = SQLStr & " commmonth = ?) and ("
            SQLStr = SQLStr & " pptfr <= ? and "
            SQLStr = SQLStr & " pptto >= ?)"
            If cnJ.State = ConnectionState.Closed Then cnJ.Open()
            Dim CmdTmp As OleDbCommand = New OleDbCommand(SQLStr, cnJ)
            ' There are four positional parameters here: the year, then commmonth, then the two
            ' range bounds.
            CmdTmp.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            CmdTmp.Parameters.AddWithValue("?", CStr(AorJ))
            CmdTmp.Parameters.AddWithValue("?", Val(xpolterm))
            CmdTmp.Parameters.AddWithValue("?", Val(xpolterm))
            Dim drS As OleDbDataReader = CmdTmp.ExecuteReader
            drS.Read()
            If Not drS.HasRows Then
                MsgBox("No Vested Bonus in Table Jeevan Anurag Year =" & Mid(xfup, 4, 4) & "Plan:" & txtPlan.Text & "-" & txtPolTerm.Text & "-" & txtPPT.Text & "POL NO " & ComboPolicy.Text)
            Else
                VBonFUP = drS("bonusamount")
            End If
            drS.Close()
            drS = Nothing
            CmdTmp.Dispose()
            CmdTmp = Nothing
            cnJ.Close()
        End If
        ' Amounts are per 1000 of sum assured. For example, VBonDOC 450, VBonFUP 120 and xsa
        ' 100000 give (330 × 100000) / 1000 = 33000, stored as a string; a lookup that finds no
        ' row contributes 0.
        VestedBonus = (((VBonDOC - VBonFUP) * xsa) / 1000).ToString
        cnJ.Dispose()
        cnJ = Nothing

    End Sub

    ''' <summary>
    ''' Uses the same two-lookup flow against bonusrates10, but matches the apfr..apto range against
    ''' xppt rather than the term.
    ''' </summary>
    Private Sub CalBonusFromTable10(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim cnJ As New OleDbConnection(Module8.u.strConnXLDB)
        Dim drJ As OleDbDataReader
        Dim SQLStr As String = ""
        SQLStr = "select BonusAmount from bonusrates10 where "
        SQLStr = SQLStr & "( Commyear=" & CStr(Val(Mid(xDOC, 7, 4))) & ") and ("
        SQLStr = SQLStr & " commmonth = ?) and ("
        SQLStr = SQLStr & " apfr <= ? and "
        SQLStr = SQLStr & " apto >= ?)"
        If cnJ.State = ConnectionState.Closed Then cnJ.Open()
        Dim CmdJ As New OleDbCommand(SQLStr, cnJ)
        CmdJ.Parameters.AddWithValue("?", CStr(AorJ))
        CmdJ.Parameters.AddWithValue("?", Val(xppt))
        CmdJ.Parameters.AddWithValue("?", Val(xppt))
        drJ = CmdJ.ExecuteReader
        drJ.Read()
        VBonDOC = 0
        If Not drJ.HasRows Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) & "Plan:" & txtPlan.Text & "-" & txtPolTerm.Text & "-" & txtPPT.Text & "POL NO " & ComboPolicy.Text)
        Else
            VBonDOC = drJ("bonusAmount")
        End If
        VBonFUP = 0
        cnJ.Close()
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            SQLStr = "select BonusAmount from  bonusrates10 where "
            SQLStr = SQLStr & "( Commyear= ?) and ("
            SQLStr = SQLStr & " commmonth = ?) and ("
            SQLStr = SQLStr & " apfr <= ? and "
            SQLStr = SQLStr & " apto >= ?)"
            If cnJ.State = ConnectionState.Closed Then cnJ.Open()
            Dim CmdTmp As OleDbCommand = New OleDbCommand(SQLStr, cnJ)
            CmdTmp.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            CmdTmp.Parameters.AddWithValue("?", CStr(AorJ))
            CmdTmp.Parameters.AddWithValue("?", Val(xppt))
            CmdTmp.Parameters.AddWithValue("?", Val(xppt))
            Dim drS As OleDbDataReader = CmdTmp.ExecuteReader
            drS.Read()
            If Not drS.HasRows Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & "Plan:" & txtPlan.Text & "-" & txtPolTerm.Text & "-" & txtPPT.Text & "POL NO " & ComboPolicy.Text)
            Else
                VBonFUP = drS("bonusamount")
            End If
            drS.Close()
            drS = Nothing
            CmdTmp.Dispose()
            CmdTmp = Nothing
            cnJ.Close()
        End If
        VestedBonus = (((VBonDOC - VBonFUP) * xsa) / 1000).ToString
        cnJ.Dispose()
        cnJ = Nothing

    End Sub

    ''' <summary>
    ''' Uses the same two-lookup flow against bonusrates133, matching the poltermfrom..poltermto
    ''' range against xpolterm.
    ''' </summary>
    Private Sub CalBonusFromTable133(ByVal xsa, ByVal xpolterm, ByVal xDOC, ByVal xfup, ByVal AorJ, ByVal xppt)
        Dim cnJ As New OleDbConnection(Module8.u.strConnXLDB)
        Dim drJ As OleDbDataReader
        Dim SQLStr As String = ""
        SQLStr = "select BonusAmount from bonusrates133 where "
        SQLStr = SQLStr & "( Commyear=" & CStr(Val(Mid(xDOC, 7, 4))) & ") and ("
        SQLStr = SQLStr & " commmonth = ?) "
        SQLStr = SQLStr & " and ("
        SQLStr = SQLStr & " poltermfrom <= ?) and ("
        SQLStr = SQLStr & " poltermto >= ?)"
        If cnJ.State = ConnectionState.Closed Then cnJ.Open()
        Dim CmdJ As New OleDbCommand(SQLStr, cnJ)
        CmdJ.Parameters.AddWithValue("?", CStr(AorJ))
        CmdJ.Parameters.AddWithValue("?", Val(xpolterm))
        CmdJ.Parameters.AddWithValue("?", Val(xpolterm))
        drJ = CmdJ.ExecuteReader
        drJ.Read()
        VBonDOC = 0
        If Not drJ.HasRows Then
            MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xDOC, 7, 4) & "Plan:" & txtPlan.Text & "-" & txtPolTerm.Text & "-" & txtPPT.Text & "POL NO " & ComboPolicy.Text)
        Else
            VBonDOC = drJ("bonusAmount")
        End If
        VBonFUP = 0
        cnJ.Close()
        If Val(Mid(xfup, 4, 4)) < 2012 Then
            SQLStr = "select BonusAmount from  bonusrates133 where "
            SQLStr = SQLStr & "( Commyear= ?) and ("
            SQLStr = SQLStr & " commmonth = ?)"
            SQLStr = SQLStr & "  and ("
            SQLStr = SQLStr & " poltermfrom <= ?) and ("
            SQLStr = SQLStr & " poltermto >= ?)"
            If cnJ.State = ConnectionState.Closed Then cnJ.Open()
            Dim CmdTmp As OleDbCommand = New OleDbCommand(SQLStr, cnJ)
            CmdTmp.Parameters.AddWithValue("?", Val(Mid(xfup, 4, 4)))
            CmdTmp.Parameters.AddWithValue("?", CStr(AorJ))
            CmdTmp.Parameters.AddWithValue("?", Val(xpolterm))
            CmdTmp.Parameters.AddWithValue("?", Val(xpolterm))
            Dim drS As OleDbDataReader = CmdTmp.ExecuteReader
            drS.Read()
            ' OrElse keeps the column from being read when there is no row. A found FUP row with
            ' an empty BonusAmount is treated as missing, leaving VBonFUP at 0.
            If Not drS.HasRows OrElse drS("BONUSaMOUNT").ToString = "" Then
                MsgBox("No Vested Bonus in Table Endowment Year =" & Mid(xfup, 4, 4) & "Plan:" & txtPlan.Text & "-" & txtPolTerm.Text & "-" & txtPPT.Text & "POL NO " & ComboPolicy.Text)
            Else
                VBonFUP = drS("bonusamount")
            End If
            drS.Close()
            drS = Nothing
            CmdTmp.Dispose()
            CmdTmp = Nothing
            cnJ.Close()
        End If
        VestedBonus = (((VBonDOC - VBonFUP) * xsa) / 1000).ToString
        cnJ.Dispose()
        cnJ = Nothing

    End Sub

    ''' <summary>
    ''' Computes age at commencement in whole years by subtracting DOB from DOC with borrowing, as
    ''' in a manual date subtraction. It changes DOCdd805, DOCmm805 and DOCyyyy805 in place, so
    ''' after a call they no longer hold the original DOC.
    ''' </summary>
    Private Sub CalEntryAge805()
        Dim MnSinceBirth As Integer = 0
        Dim DeltaMM As Integer = 0
        Dim DeltaDD As Integer = 0

        ' Borrowing a month adds 30 days, whatever the actual month length.
        If DOCdd805 < DOBdd805 Then
            DOCdd805 = DOCdd805 + 30
            DOCmm805 = DOCmm805 - 1
        End If

        DeltaDD = DOCdd805 - DOBdd805
        If DOCmm805 < DOBmm805 Then
            DOCmm805 = DOCmm805 + 12
            DOCyyyy805 = DOCyyyy805 - 1
        End If

        DeltaMM = DOCmm805 - DOBmm805
        MnSinceBirth = DOCyyyy805 - DOByyyy805

        ' Only ages above 18 are rounded up, and only when more than 5 extra months remain. For
        ' example, DOB 15/08/1980 and DOC 10/03/2010 borrow to day 40 of month 2, then month 14 of
        ' 2009, giving 29 years and 6 months, which becomes 30.
        If MnSinceBirth > 18 Then
            If DeltaMM > 5 Then
                MnSinceBirth = MnSinceBirth + 1
            End If
        End If
        EntryAge805 = MnSinceBirth

    End Sub

    ''' <summary>
    ''' Steps the DOC forward one year at a time, at most xPolTerm times, and stops at the first
    ''' anniversary after today. The month and year of the last date reached go into FUPforBonusCal
    ''' as mm/yyyy.
    ''' </summary>
    Private Sub CalFUPforBonusCalculation(ByVal xPolTerm, ByVal xDOC)
        Dim i As Integer = 0

        Dim xTodayDD As String = Today.Day
        Dim xTodayMM As String = Today.Month
        Dim xTodayYY As String = Today.Year
        If Len(xTodayDD) < 2 Then xTodayDD = "0" & xTodayDD
        If Len(xTodayMM) < 2 Then xTodayMM = "0" & xTodayMM


        Dim xDOCDD, xDOCMM, xDOCYY As String
        xDOCDD = Mid(xDOC, 1, 2)
        xDOCMM = Mid(xDOC, 4, 2)
        xDOCYY = Mid(xDOC, 7, 4)


        While True
            If i < xPolTerm Then
                i = i + 1
                ' Adding 12 months always passes 12, so each pass keeps the month and moves the
                ' year on by one.
                xDOCMM = Val(xDOCMM) + 12
                If Val(xDOCMM) > 12 Then
                    xDOCMM = Val(xDOCMM) - 12
                    xDOCYY = Val(xDOCYY) + 1
                End If

                If Len(xDOCDD) < 2 Then xDOCDD = "0" & xDOCDD
                If Len(xDOCMM) < 2 Then xDOCMM = "0" & xDOCMM

                ' Both sides are yyyymmdd strings of equal length, so the text comparison orders
                ' them like dates. For example, DOC 15/03/2005 with today 10/06/2010 stops at
                ' 20110315, giving 03/2011, unless xPolTerm is below 6.
                If (xDOCYY & xDOCMM & xDOCDD) > (xTodayYY & xTodayMM & xTodayDD) Then
                    Exit While
                End If

            Else
                ' When the term runs out first, or xPolTerm is 0 or less, the last date reached is
                ' kept even if it is not after today.
                Exit While
            End If
        End While
        FUPforBonusCal = xDOCMM & "/" & xDOCYY

    End Sub


End Class
