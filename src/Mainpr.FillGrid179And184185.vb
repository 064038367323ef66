' Computes premium figures for plan 179 (FillGrid179) and for plans 184 and 185 (FILLGRID184185),
' and writes them into D1 by index. Each routine reads one rate through OleDb from m.strConnXLDB
' into the shared TPrate field. It then applies a rebate and a stamp-duty deduction per mode,
' writes the yearly, half-yearly, quarterly and monthly figures into row 0, and calls dototals
' after each set of writes. FillGrid179 then fills row 1 from a capped, rounded amount, depending
' on the flag at D1.Item(0,1) and the age. FILLGRID184185 first normalises txtSA, then checks the
' proposer fields before filling row 4 from an age-banded rate table.
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports System.Drawing.Imaging
Imports System.Math
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

#Region "CALCULATIONS OF NEW INSURANCE WISE RATES"
#Region "PLAN 179-BIMA JYOTI"
    Private Sub FillGrid179()
        ' Row 1's amount is reset and only the first row-0 flag is left set, before any rate is
        ' read; txtSA is copied raw into D1.Item(2,0).
        D1.Item(2, 1).Value = 0
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text
        'Variables to be used for reading rates from database
        Dim plano As String
        plano = txtPlanCode.Text
        Dim planterm As Integer
        planterm = CInt(ComboPolTerm.Text)
        Dim premterm As Integer
        premterm = CInt(ComboPPT.Text)
        Dim modeval As String
        modeval = ComboMode.Text
        Dim age As Integer
        age = 0
        Dim sumassuredrate As Double
        sumassuredrate = Val(txtSA.Text)
        Dim Basicsa As Double
        Basicsa = 0.0
        ' The age stays 0 unless the plan code text is exactly "179", so the rate lookup then uses
        ' age 0.
        If plano = "179" Then age = Val(txtNBD.Text)
        Dim strSQL As String
        ' The query is built by concatenating numeric values; planterm and premterm come from
        ' CInt, which throws on non-numeric combo text.
        strSQL = "select rate from TPrates179 where planno=" & Val(plano) & "and term =" & planterm & " and premterm =" & premterm & " and age=" & age
        Dim cn As New OleDb.OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim cmd As New OleDb.OleDbCommand(strSQL, cn)
        Dim dr As OleDb.OleDbDataReader
        dr = cmd.ExecuteReader
        dr.Read()
        TPrate = 0.0
        ' TPrate stays 0.0 when no row matches the plan, term, premium term and age.
        If dr.HasRows Then
            TPrate = dr.Item("rate")
        End If
        cn.Close()
        cn.Dispose()
        cn = Nothing
        cmd.Dispose()
        cmd = Nothing
        Dim modeval1 As Integer
        modeval1 = 0
        Dim RebateRate As Double
        RebateRate = 0.0
        Dim StampDutyRate As Double
        StampDutyRate = 0.0
        ' Stamp duty per thousand is 0 below 100000, 5.0 from 100000 up to 199999.99, and 7.5 from
        ' 200000 upward.
        If sumassuredrate >= 100000.0 Then
            If sumassuredrate >= 100000 And sumassuredrate < 200000.0 Then
                StampDutyRate = 5.0
            Else
                StampDutyRate = 7.5
            End If

        Else
            StampDutyRate = 0.0
        End If
        'This section is put to over rule long values passed by calling sub routine
        'to avoid repeated testing of ranges
        modeval1 = 1
        RebateRate = 2
        Dim yearpremAfrebSD As Double
        ' The rate per thousand is reduced by RebateRate percent, then by the stamp duty, and
        ' scaled by the sum assured. For example, TPrate 50 and sum assured 200000 give (50 - 1 -
        ' 7.5) * 200 = 8300 for the yearly column.
        yearpremAfrebSD = ((TPrate - (((TPrate * RebateRate) / 100)) - StampDutyRate) * sumassuredrate) / 1000.0
        ' Math.Round here uses banker's rounding, so a result of x.5 goes to the nearest even
        ' whole number.
        yearpremAfrebSD = Round(yearpremAfrebSD / modeval1)
        D1.Item(3, 0).Value = yearpremAfrebSD
        modeval1 = 2
        RebateRate = 1
        ' With a 1% rebate in the same example: (50 - 0.5 - 7.5) * 200 = 8400, halved to 4200.
        yearpremAfrebSD = ((TPrate - (((TPrate * RebateRate) / 100)) - StampDutyRate) * sumassuredrate) / 1000.0
        yearpremAfrebSD = Round(yearpremAfrebSD / modeval1)
        D1.Item(4, 0).Value = yearpremAfrebSD
        modeval1 = 4
        RebateRate = 0
        yearpremAfrebSD = ((TPrate - (((TPrate * RebateRate) / 100)) - StampDutyRate) * sumassuredrate) / 1000.0
        yearpremAfrebSD = Round(yearpremAfrebSD / modeval1)
        D1.Item(5, 0).Value = yearpremAfrebSD
        modeval1 = 12
        RebateRate = 0
        yearpremAfrebSD = ((TPrate - (((TPrate * RebateRate) / 100)) - StampDutyRate) * sumassuredrate) / 1000.0
        yearpremAfrebSD = Round(yearpremAfrebSD / modeval1)
        D1.Item(6, 0).Value = yearpremAfrebSD
        modeval1 = 12
        ' A negative rebate adds 5% to the rate for column 7. In the same example: (50 + 2.5 -
        ' 7.5) * 200 = 9000, divided by 12 gives 750.
        RebateRate = -5
        yearpremAfrebSD = ((TPrate - (((TPrate * RebateRate) / 100)) - StampDutyRate) * sumassuredrate) / 1000.0
        yearpremAfrebSD = Round(yearpremAfrebSD / modeval1)
        D1.Item(7, 0).Value = yearpremAfrebSD
        dototals()
        Dim basicsaN As Double
        basicsaN = D1.Item(2, 1).Value
        ' When the row-1 flag is off, every row-1 amount is zeroed and the totals are recomputed.
        If D1.Item(0, 1).Value = False Then
            basicsaN = 0
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            D1.Item(7, 1).Value = 0
            dototals()
        Else
            ' An age outside 18 to 60 also clears the row-1 flag, so the row stays off until it is
            ' set again.
            If Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 60 Then
                basicsaN = 0.0
                D1.Item(0, 1).Value = False
                D1.Item(2, 1).Value = 0
                D1.Item(3, 1).Value = 0
                D1.Item(4, 1).Value = 0
                D1.Item(5, 1).Value = 0
                D1.Item(6, 1).Value = 0
                D1.Item(7, 1).Value = 0
                dototals()
            Else
                If D1.Item(0, 1).Value = True Then
                    ' A DBNull amount is turned into 0 so that Val below sees a number.
                    If IsDBNull(D1.Item(2, 1).Value) Then
                        D1.Item(2, 1).Value = 0
                    End If
                    ' Three cases follow. An empty amount or one at or above txtSA takes txtSA. An
                    ' amount between 0 and txtSA is kept. Every result is capped at 5000000, and
                    ' each premium is one per thousand of it.
                    If Val(D1.Item(2, 1).Value) = 0 Then
                        Basicsa = Val(txtSA.Text)
                        If Basicsa > 5000000.0 Then
                            Basicsa = 5000000.0
                        End If
                        D1.Item(2, 1).Value = Basicsa
                        D1.Item(3, 1).Value = Round(Basicsa * 0.001)
                        D1.Item(4, 1).Value = Round(Basicsa * 0.001 / 2.0)
                        D1.Item(5, 1).Value = Round(Basicsa * 0.001 / 4.0)
                        D1.Item(6, 1).Value = Round(Basicsa * 0.001 / 12.0)
                        D1.Item(7, 1).Value = Round(Basicsa * 0.001 / 12.0)
                        dototals()
                    ElseIf Val(D1.Item(2, 1).Value) >= Val(txtSA.Text) Then
                        Basicsa = Val(txtSA.Text)

                        If Basicsa > 5000000.0 Then
                            Basicsa = 5000000.0
                        End If
                        D1.Item(2, 1).Value = Basicsa
                        D1.Item(3, 1).Value = Round(Basicsa * 0.001)
                        D1.Item(4, 1).Value = Round(Basicsa * 0.001 / 2.0)
                        D1.Item(5, 1).Value = Round(Basicsa * 0.001 / 4.0)
                        D1.Item(6, 1).Value = Round(Basicsa * 0.001 / 12.0)
                        D1.Item(7, 1).Value = Round(Basicsa * 0.001 / 12.0)
                        dototals()
                    ElseIf Val(D1.Item(2, 1).Value) > 0 And Val(D1.Item(2, 1).Value) < Val(txtSA.Text) Then
                        Basicsa = Val(D1.Item(2, 1).Value)
                        If Basicsa > 5000000.0 Then
                            Basicsa = 5000000.0
                        End If
                        ' A kept amount below 25000 becomes 0; otherwise it is cut down to a
                        ' multiple of 5000. For example, 123456 becomes 120000, giving 120 yearly,
                        ' 60 half-yearly, 30 quarterly and 10 for each monthly column.
                        If Basicsa < 25000 Then Basicsa = 0.0
                        If Basicsa Mod 5000.0 > 0.0 Then
                            Basicsa = Basicsa - (Basicsa Mod 5000.0)
                        End If
                        D1.Item(2, 1).Value = Basicsa
                        D1.Item(3, 1).Value = Round(Basicsa * 0.001)
                        D1.Item(4, 1).Value = Round(Basicsa * 0.001 / 2.0)
                        D1.Item(5, 1).Value = Round(Basicsa * 0.001 / 4.0)
                        D1.Item(6, 1).Value = Round(Basicsa * 0.001 / 12.0)
                        D1.Item(7, 1).Value = Round(Basicsa * 0.001 / 12.0)
                        dototals()
                    End If
                End If
            End If
        End If
    End Sub

#End Region
#Region "FILL GRID 184  185"
    ''' <summary>
    ''' Row 1's amount is reset and the first row-0 flag is set; txtSA is normalised and written
    ''' back to both txtSA and D1.Item(2,0) before the rate is read.
    ''' </summary>
    Private Sub FILLGRID184185()
        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text
        'Variables to be used for reading rates from database
        Dim plano As String
        plano = txtPlanCode.Text
        Dim planterm As Integer
        planterm = CInt(ComboPolTerm.Text)
        Dim premterm As Integer
        premterm = CInt(ComboPPT.Text)
        Dim modeval As String
        modeval = Mid$(ComboMode.Text, 1, 1)
        Dim age As Integer
        age = 0
        Dim sumassuredrate As Double
        sumassuredrate = Val(txtSA.Text)
        Dim Basicsa As Double
        Basicsa = 0.0
        ' Mod binds tighter than subtraction, so 123456 becomes 123456 - 3456 = 120000.
        If Val(txtSA.Text) Mod 5000.0 > 0.0 Then
            txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 5000.0
        End If
        If plano = "184" Or plano = "185" Then
            ' Plans 184 and 185 then get a floor of 100000, and any plan gets a ceiling of
            ' 10000000, so 1234567 ends as 1230000.
            If Val(txtSA.Text) < 100000.0 Then
                txtSA.Text = "100000"
            End If
        End If
        If Val(txtSA.Text) > 10000000.0 Then
            txtSA.Text = "10000000"
        End If
        ' The sum assured is re-read here because the checks above may have changed txtSA.
        sumassuredrate = Val(txtSA.Text)
        D1.Item(2, 0).Value = txtSA.Text
        ' For these plans the age comes from txtLBD, not txtNBD as in plan 179.
        If plano = "184" Or plano = "185" Then age = Val(txtLBD.Text)
        Dim strSQL As String
        strSQL = ""
        Dim PremTermS As Integer
        PremTermS = Val(ComboPPT.Text)
        ' Only plan codes "184" and "185" get a query; for premium term 6 the literal 6 is used in
        ' place of PremTermS.
        If plano = "184" Then
            If premterm <> 6 Then
                strSQL = "select rate from TPrates where planno=184 and term = " & planterm + 0 & " and premterm =" & PremTermS & " and age=" & age
            Else
                strSQL = "select rate from TPrates where planno=184 and term = " & planterm + 0 & " and premterm = 6 and age=" & age
            End If
        ElseIf plano = "185" Then
            If premterm <> 6 Then
                strSQL = "select rate from TPrates where planno=185 and term = " & planterm + 0 & " and premterm =" & PremTermS & " and age=" & age
            Else
                strSQL = "select rate from TPrates where planno=185 and term = " & planterm + 0 & " and premterm = 6 and age=" & age
            End If
        End If

        Dim cn As New OleDb.OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        Dim cmd As New OleDb.OleDbCommand(strSQL, cn)
        Dim dr As OleDb.OleDbDataReader
        dr = cmd.ExecuteReader
        dr.Read()
        TPrate = 0.0
        ' As in plan 179, TPrate is left at 0.0 when the lookup finds no row.
        If dr.HasRows Then
            TPrate = dr.Item("rate")
        End If
        cn.Close()
        cn.Dispose()
        cn = Nothing
        cmd.Dispose()
        cmd = Nothing
        Dim modeval1 As Integer
        modeval1 = 0
        Dim RebateRate As Double
        RebateRate = 0.0
        Dim StampDutyRate As Double
        StampDutyRate = 0.0
        If Mid$(ComboMode.Text, 1, 1) = "Y" Then
            modeval1 = 1
        ElseIf Mid$(ComboMode.Text, 1, 1) = "H" Then
            modeval1 = 2
        ElseIf Mid$(ComboMode.Text, 1, 1) = "Q" Then
            modeval1 = 4
        ElseIf Mid$(ComboMode.Text, 1, 1) = "M" Then
            modeval1 = 12
        ElseIf Mid$(ComboMode.Text, 1, 1) = "S" Then
            modeval1 = 1
        End If
        If plano = "184" Or plano = "185" Then
            If Mid$(ComboMode.Text, 1, 1) <> "Y" Then
                If Mid$(ComboMode.Text, 1, 1) <> "H" Then
                    RebateRate = 0.0
                Else
                    RebateRate = 1.0
                End If
            Else
                RebateRate = 2.0
            End If
        End If
        ' Stamp duty per thousand is 0 below 300000, 1.5 from 300000 up to 499999.99, and 2.0 from
        ' 500000 upward.
        If sumassuredrate >= 300000.0 Then
            If sumassuredrate >= 300000 And sumassuredrate < 500000.0 Then
                StampDutyRate = 1.5
            Else
                StampDutyRate = 2.0
            End If
        Else
            StampDutyRate = 0.0
        End If

        'This section is put to over rule long values passed by calling sub routine
        'to avoid repeated testing of ranges
        modeval1 = 1
        RebateRate = 2.0
        Dim yearpremAfrebSD As Double
        ' For example, TPrate 45 and sum assured 500000 give (45 - 0.9 - 2) * 500 = 21050 yearly.
        ' Half-yearly gives 42.55 * 500 / 2 = 10637.5, which banker's rounding turns into 10638.
        ' Quarterly gives 5375 and monthly gives 1791.67, rounded to 1792.
        yearpremAfrebSD = ((TPrate - (((TPrate * RebateRate) / 100)) - StampDutyRate) * sumassuredrate) / 1000.0
        yearpremAfrebSD = Round(yearpremAfrebSD / modeval1)
        D1.Item(3, 0).Value = yearpremAfrebSD
        modeval1 = 2
        RebateRate = 1.0
        yearpremAfrebSD = ((TPrate - (((TPrate * RebateRate) / 100)) - StampDutyRate) * sumassuredrate) / 1000.0
        yearpremAfrebSD = Round(yearpremAfrebSD / modeval1)
        D1.Item(4, 0).Value = yearpremAfrebSD
        modeval1 = 4
        RebateRate = 0.0
        yearpremAfrebSD = ((TPrate - (((TPrate * RebateRate) / 100)) - StampDutyRate) * sumassuredrate) / 1000.0
        yearpremAfrebSD = Round(yearpremAfrebSD / modeval1)
        D1.Item(5, 0).Value = yearpremAfrebSD
        modeval1 = 12
        RebateRate = 0.0
        yearpremAfrebSD = ((TPrate - (((TPrate * RebateRate) / 100)) - StampDutyRate) * sumassuredrate) / 1000.0
        yearpremAfrebSD = Round(yearpremAfrebSD / modeval1)
        D1.Item(6, 0).Value = yearpremAfrebSD
        ' Row 4 is set to "0" before the proposer checks, so any early exit below leaves zeros
        ' there and not stale figures.
        D1.Item(3, 4).Value = "0"
        D1.Item(4, 4).Value = "0"
        D1.Item(5, 4).Value = "0"
        D1.Item(6, 4).Value = "0"
        dototals()
        ' Each blank or invalid proposer field shows a message titled with m.strCompany, moves
        ' focus to that field and stops, leaving row 0 already filled.
        If ComboNameTitle2.Text = "" Then
            MsgBox("Proposer's name title blank.", MsgBoxStyle.Information, m.strCompany)
            ComboNameTitle2.Focus()
            Exit Sub
        End If
        If txtLA2.Text = "" Then
            MsgBox("Proposer's Name Blank", MsgBoxStyle.Information, m.strCompany)
            txtLA2.Focus()
            Exit Sub
        End If
        If txtDOB2.Text = "" Then
            MsgBox("Proposer's DOB to be completed.", MsgBoxStyle.Information, m.strCompany)
            txtDOB2.Focus()
            Exit Sub
        End If

        ' An age next birthday below 18 counts as incomplete, the same as a blank one.
        If txtNBD2.Text = "" Or Val(txtNBD2.Text) < 18 Then
            MsgBox("Proposer's age next birth day not complete.", MsgBoxStyle.Information, m.strCompany)

            txtNBD2.Focus()
            Exit Sub
        Else
            Dim PWBduration As Integer
            ' The premium-paying term selects the table row, and the proposer's age selects the
            ' column.
            PWBduration = Val(ComboPPT.Text)
            Dim ageatentryp As Integer
            ageatentryp = Val(txtNBD2.Text)
            Dim strSQLPWB As String
            strSQLPWB = ""
            ' The bands are up to 25, 26-30, 31-35, 36-40, 41-45, and anything above 45 uses the
            ' last column. For example, age 33 reads age3135.
            If ageatentryp < 26 Then
                strSQLPWB = "select age025  as PWBrate from PWBrates184and185  where duration =" & PWBduration
            ElseIf ageatentryp > 25 And ageatentryp < 31 Then
                strSQLPWB = "select age2630 as PWBrate from PWBrates184and185  where duration =" & PWBduration
            ElseIf ageatentryp > 30 And ageatentryp < 36 Then
                strSQLPWB = "select age3135 as PWBrate from PWBrates184and185  where duration =" & PWBduration
            ElseIf ageatentryp > 35 And ageatentryp < 41 Then
                strSQLPWB = "select age3640 as PWBrate from PWBrates184and185  where duration =" & PWBduration
            ElseIf ageatentryp > 40 And ageatentryp < 46 Then
                strSQLPWB = "select age4145 as PWBrate from PWBrates184and185  where duration =" & PWBduration
            ElseIf ageatentryp > 45 Then
                strSQLPWB = "select age4650 as PWBrate from PWBrates184and185  where duration =" & PWBduration
            End If
            Dim cnPWB As New OleDb.OleDbConnection(m.strConnXLDB)
            If cnPWB.State = ConnectionState.Open Then
                cnPWB.Close()
            End If
            cnPWB.Open()
            Dim cmdPWB As New OleDb.OleDbCommand(strSQLPWB, cnPWB)
            Dim drPWB As OleDb.OleDbDataReader
            Dim PWBrate As Double
            PWBrate = 0.0
            ' The Finally closes the connection even when reading fails. If no row matches,
            ' reading the item raises an exception, which then leaves this routine.
            Try
                drPWB = cmdPWB.ExecuteReader
                drPWB.Read()
                PWBrate = drPWB.Item("pwbrate")
            Finally
                cnPWB.Close()
            End Try
            cnPWB.Dispose()
            cnPWB = Nothing
            cmdPWB.Dispose()
            cmdPWB = Nothing
            ' Only the row-4 flag stays set; rows 1 to 3 are switched off.
            D1.Item(0, 1).Value = False
            D1.Item(0, 2).Value = False
            D1.Item(0, 3).Value = False
            D1.Item(0, 4).Value = True
            ' The yearly figure keeps a 2% reduction and the half-yearly a 1% reduction; quarterly
            ' and monthly are unreduced. For example, 21050 yearly with a rate of 4 gives 21050 *
            ' 4 * 0.98 / 100 = 825.16, rounded to 825.
            D1.Item(3, 4).Value = Round(Val(D1.Item(3, 0).Value) * PWBrate * 0.98 / 100.0)
            D1.Item(4, 4).Value = Round(Val(D1.Item(4, 0).Value) * PWBrate * 0.99 / 100.0)
            D1.Item(5, 4).Value = Round(Val(D1.Item(5, 0).Value) * PWBrate / 100.0)
            D1.Item(6, 4).Value = Round(Val(D1.Item(6, 0).Value) * PWBrate / 100.0)

            dototals()
        End If
    End Sub

#End Region
#End Region
End Class
