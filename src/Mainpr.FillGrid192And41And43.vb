' Fills the D1 premium grid for plan codes 192, 41 and 43. Column 0 is the row's tick flag, column
' 1 the label, column 2 the sum assured, and columns 3 onward the premium figures. FillGrid192
' reads a base rate from TPrates192 and prices the base row, then prices each rider row under its
' own age, term and amount limits. FILLGRID41 prices the base row from TPrates by paying term and
' age, and prices row 4 from a PWBrates102and109 rate once the proposer fields pass their checks.
' FILLGRID43 copies an entered premium. Every change is followed by dototals, and the rates pass
' through the shared TPrate and cirRATE fields.
Imports System.Data.OleDb
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    '---------------- pension and riders grid fill start.. developed for 192-----------------------
    Private Sub FillGrid192()
        ' Creates five item rows plus a Total row. The base row 0 is forced ticked and row 2 is
        ' forced unticked on each fill.
        D1.RowCount = 6
        D1.Item(1, 0).Value = "Base S.A."
        D1.Item(1, 1).Value = "Acc. S.A."
        D1.Item(1, 2).Value = "T.R.S.A."
        D1.Item(1, 3).Value = "CIR S.A."
        D1.Item(1, 4).Value = "C.D.B.Rider"
        D1.Item(1, 5).Value = "Total"
        D1.Item(2, 1).Value = 0
        D1.Item(0, 2).Value = False
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text


        Dim plancode As String = txtPlanCode.Text
        Dim W_mode, quary As String
        Dim Term, ppt, age As Integer
        Dim sa, prm, P, FF As Double
        Dim MODFACK As Integer


        ' Val returns 0 on blank or non-numeric text.
        Term = Val(ComboPolTerm.Text)
        ppt = Val(ComboPPT.Text)
        W_mode = ComboMode.Text
        age = 0
        sa = Val(txtSA.Text)
        prm = 0
        ' Age is read only when the plan code is "192". Otherwise it stays 0 and the lookup asks
        ' for age 0.
        If plancode = "192" Then age = Val(txtNBD.Text)

        quary = "select rate from TPrates192 where   term =" & Term & "  and age=" & age
        '-----connection made-----
        Dim oledbconn As New OleDbConnection(m.strConnXLDB)
        ' A freshly created connection starts closed, so this always opens it.
        If oledbconn.State = ConnectionState.Closed Then oledbconn.Open()

        '-----define command--------
        Dim oledbcomm As OleDbCommand = New OleDbCommand(quary, oledbconn)
        '-----execute data reader -----
        Dim oleReader As OleDbDataReader
        oleReader = oledbcomm.ExecuteReader()
        ' If no row matches, HasRows is false and TPrate stays 0.
        oleReader.Read()
        TPrate = 0

        If oleReader.HasRows Then TPrate = oleReader.Item("rate")     '----premium rate---
        oledbconn.Close()
        oledbconn.Dispose()
        oledbconn = Nothing

        oledbcomm.Dispose()
        oledbcomm = Nothing


        MODFACK = 0
        P = 0
        FF = 0

        ' FF is a discount per thousand of sum assured: 0 below 100000, 2 from 100000 to 499999,
        ' and 4 from 500000 up.
        If sa >= 100000 And sa < 500000 Then
            FF = 2
        ElseIf sa >= 500000 Then
            FF = 4
        End If


        MODFACK = 1
        P = 0

        ' Annual premium. For example, TPrate 50, sa 200000, P 0 and FF 2 give (50 - 0 - 2) *
        ' 200000 / 1000 = 9600, and dividing by MODFACK 1 leaves 9600.
        prm = ((TPrate - (TPrate * P / 100)) - FF) * sa / 1000
        prm = Math.Round(prm / MODFACK)

        D1(3, 0).Value = prm


        ' The half-yearly and later figures are computed, but only blanks are written to columns 4
        ' to 7 of row 0, so only the annual figure appears.
        MODFACK = 2               '    Case "Half Yearly"
        P = 1

        prm = ((TPrate - (TPrate * P / 100)) - FF) * sa / 1000
        prm = Math.Round(prm / MODFACK)

        D1(4, 0).Value = ""


        MODFACK = 4             '    Case "Quarterly"
        P = 0


        prm = ((TPrate - (TPrate * P / 100)) - FF) * sa / 1000
        prm = Math.Round(prm / MODFACK)

        D1(5, 0).Value = ""


        MODFACK = 12
        P = 0

        prm = ((TPrate - (TPrate * P / 100)) - FF) * sa / 1000
        prm = Math.Round(prm / MODFACK)

        D1(6, 0).Value = ""


        MODFACK = 12
        P = -5

        prm = ((TPrate - (TPrate * P / 100)) - FF) * sa / 1000
        prm = Math.Round(prm / MODFACK)

        D1(7, 0).Value = ""


        dototals()

        ' Row 1 is the accident rider. Its sum assured in column 2 drives its premium in column 3.
        Dim sa2 As Double = D1.Item(2, 1).Value

        ' An unticked row 1 gets zero sum assured and zero premium.
        If D1.Item(0, 1).Value = False Then

            sa2 = 0
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0

            dototals()

        ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 60 Then

            ' Ages next birthday outside 18 to 60 also zero the row, even when it is ticked.
            sa2 = 0


            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0

            dototals()

        ElseIf D1.Item(0, 1).Value = True Then


            ' An empty (DBNull) cell is treated as 0, so the branch below fills in the default
            ' amount.
            If IsDBNull(D1.Item(2, 1).Value) = True Then

                D1.Item(2, 1).Value = 0

            End If
            ' With no amount entered, the rider takes the base sum assured, capped at 5000000, at
            ' 1 per thousand. For example, a base of 300000 gives a premium of 300.
            If Val(D1.Item(2, 1).Value) = 0 Then


                sa2 = Val(txtSA.Text)
                If sa2 > 5000000 Then sa2 = 5000000


                D1.Item(2, 1).Value = sa2
                D1.Item(3, 1).Value = Math.Round(sa2 * 0.001)

                dototals()

            ElseIf Val(D1.Item(2, 1).Value) >= Val(txtSA.Text) Then


                ' An amount at or above the base sum assured is cut back to the base, with the
                ' same cap.
                sa2 = Val(txtSA.Text)
                If sa2 > 5000000 Then sa2 = 5000000


                D1.Item(2, 1).Value = sa2
                D1.Item(3, 1).Value = Math.Round(sa2 * 0.001)

                dototals()

            ElseIf Val(D1.Item(2, 1).Value) > 0 And Val(D1.Item(2, 1).Value) < Val(txtSA.Text) Then


                ' A smaller amount is capped, set to 0 below 25000, then rounded down to a
                ' multiple of 5000. For example, 123456 becomes 120000 with a premium of 120.
                sa2 = Val(D1.Item(2, 1).Value)
                If sa2 > 5000000 Then sa2 = 5000000
                If sa2 < 25000 Then sa2 = 0
                If sa2 Mod 5000 > 0 Then sa2 = sa2 - sa2 Mod 5000


                D1.Item(2, 1).Value = sa2
                D1.Item(3, 1).Value = Math.Round(sa2 * 0.001)

                dototals()
            End If

        End If

        ' Row 2 is set unticked here, so the check below always zeroes sa3 and refreshes totals.
        D1.Item(0, 2).Value = False

        Dim sa3 As Double = D1.Item(3, 1).Value
        If D1.Item(0, 2).Value = False Then

            sa3 = 0
            dototals()

        End If
        ' The row 3 premiums below use the shared cirRATE field, and calcirRate runs first.
        calcirRate()

        Dim sa4 As Double = 0
        ' An unticked row 3 has its columns 2 to 7 blanked.
        If D1.Item(0, 3).Value = False Then

            sa4 = 0

            D1.Item(2, 3).Value = ""
            D1.Item(3, 3).Value = ""
            D1.Item(4, 3).Value = ""
            D1.Item(5, 3).Value = ""

            D1.Item(6, 3).Value = ""


            D1.Item(7, 3).Value = ""
            dototals()

        ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Or Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60 Then
            ' Row 3 needs an age of 18 to 50 with age plus term at most 60. For example, age 40
            ' with term 25 gives 65 and clears the row.
            sa4 = 0

            D1.Item(2, 3).Value = ""
            D1.Item(3, 3).Value = ""
            D1.Item(4, 3).Value = ""
            D1.Item(5, 3).Value = ""

            D1.Item(6, 3).Value = ""


            D1.Item(7, 3).Value = ""
            dototals()

        ElseIf Mid(ComboMode.Text, 1, 1) = "S" And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35 Then '  adb checked


            ' This path is for modes whose text starts with "S" and terms of 10 to 35.
            If D1.Item(0, 3).Value = True Then


                If IsDBNull(D1.Item(2, 3).Value) = True Then

                    D1.Item(2, 3).Value = 0

                End If
                If Val(D1.Item(2, 3).Value) = 0 Then


                    ' The default amount is the base sum assured, capped at 500000 and rounded
                    ' down to a multiple of 10000.
                    sa4 = Val(txtSA.Text)
                    If sa4 > 500000 Then sa4 = 500000

                    sa4 = sa4 - sa4 Mod 10000

                    D1.Item(2, 3).Value = sa4

                    ' FF is reused as a rate discount: 0.25 for 100000 to 199999 and 0.5 from
                    ' 200000. Outside both bands it keeps the value set for the base premium.
                    If sa4 > 99999 And sa4 < 200000 Then
                        FF = 0.25
                    ElseIf sa4 > 199999 Then
                        FF = 0.5
                    End If

                    ' cirRATE is a shared field and is lowered in place, so the discounted value
                    ' stays in the field after this call.
                    cirRATE = cirRATE - FF

                    ' Columns 2 to 7 are blanked, including the amount written just above, and the
                    ' premium goes to column 8. For example, sa4 200000 with cirRATE 3.5 becomes
                    ' 3.0, giving 600. dototals is not called on this path.
                    D1.Item(2, 3).Value = ""
                    D1.Item(3, 3).Value = ""
                    D1.Item(4, 3).Value = ""
                    D1.Item(5, 3).Value = ""
                    D1.Item(6, 3).Value = ""
                    D1.Item(7, 3).Value = ""

                    D1.Item(8, 3).Value = Math.Round(sa4 * cirRATE / 1000)

                ElseIf Val(D1.Item(2, 3).Value) >= Val(txtSA.Text) Then


                    sa4 = Val(txtSA.Text)
                    If sa4 > 500000 Then sa4 = 500000

                    sa4 = sa4 - sa4 Mod 10000

                    D1.Item(2, 3).Value = sa4

                    If sa4 > 99999 And sa4 < 200000 Then
                        FF = 0.25
                    ElseIf sa4 > 199999 Then
                        FF = 0.5
                    End If

                    cirRATE = cirRATE - FF

                    D1.Item(2, 3).Value = ""
                    D1.Item(3, 3).Value = ""
                    D1.Item(4, 3).Value = ""
                    D1.Item(5, 3).Value = ""
                    D1.Item(6, 3).Value = ""
                    D1.Item(7, 3).Value = ""


                    D1.Item(8, 3).Value = Math.Round(sa4 * cirRATE / 1000)

                ElseIf Val(D1.Item(2, 3).Value) > 0 And Val(D1.Item(2, 3).Value) < Val(txtSA.Text) Then

                    ' An amount below the base is capped, set to 0 under 100000, and rounded down
                    ' to a multiple of 10000.
                    sa4 = Val(D1.Item(2, 3).Value)
                    If sa4 > 500000 Then sa4 = 500000
                    If sa4 < 100000 Then sa4 = 0
                    sa4 = sa4 - sa4 Mod 10000

                    D1.Item(2, 3).Value = sa4

                    If sa4 > 99999 And sa4 < 200000 Then
                        FF = 0.25
                    ElseIf sa4 > 199999 Then
                        FF = 0.5
                    End If
                    cirRATE = cirRATE - FF

                    D1.Item(2, 3).Value = ""
                    D1.Item(3, 3).Value = ""
                    D1.Item(4, 3).Value = ""
                    D1.Item(5, 3).Value = ""
                    D1.Item(6, 3).Value = ""
                    D1.Item(7, 3).Value = ""
                    D1.Item(8, 3).Value = Math.Round(sa4 * cirRATE / 1000)

                End If

            End If

        Else

            ' For other modes, a ticked row 3 with a term of 10 to 35 is priced at cirRATE less 2
            ' percent. For example, 200000 at cirRATE 5 gives 200000 * 4.9 / 1000 = 980.
            If D1.Item(0, 3).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35 Then '   anp checked


                If IsDBNull(D1.Item(2, 3).Value) = True Then

                    D1.Item(2, 3).Value = 0

                End If
                If Val(D1.Item(2, 3).Value) = 0 Then


                    sa4 = Val(txtSA.Text)
                    If sa4 > 500000 Then sa4 = 500000


                    If sa4 Mod 10000 > 0 Then sa4 = sa4 - sa4 Mod 10000

                    D1.Item(2, 3).Value = sa4
                    D1.Item(3, 3).Value = Math.Round(sa4 * (cirRATE - (cirRATE * 2 / 100)) / 1000)

                    dototals()

                ElseIf Val(D1.Item(2, 3).Value) >= Val(txtSA.Text) Then


                    sa4 = Val(txtSA.Text)
                    If sa4 > 500000 Then sa4 = 500000


                    If sa4 Mod 10000 > 0 Then sa4 = sa4 - sa4 Mod 10000

                    D1.Item(2, 3).Value = sa4
                    D1.Item(3, 3).Value = Math.Round(sa4 * (cirRATE - (cirRATE * 2 / 100)) / 1000)

                    dototals()

                ElseIf Val(D1.Item(2, 3).Value) > 0 And Val(D1.Item(2, 3).Value) < Val(txtSA.Text) Then

                    sa4 = Val(D1.Item(2, 3).Value)
                    If sa4 > 500000 Then sa4 = 500000

                    If sa4 Mod 10000 > 0 Then sa4 = sa4 - sa4 Mod 10000

                    ' Rounding is done before the minimum check here, so any amount under 50000
                    ' after rounding becomes 0.
                    If sa4 < 50000 Then sa4 = 0

                    D1.Item(2, 3).Value = sa4
                    D1.Item(3, 3).Value = Math.Round(sa4 * (cirRATE - (cirRATE * 2 / 100)) / 1000)

                    dototals()

                End If

            End If

        End If
        ' Row 4 uses the base sum assured capped at 500000, at a fixed 2.5 per thousand, without
        ' rounding. For example, 300000 gives 750. Ages over 35 force the row unticked.
        Dim sa5 As Double = Val(txtSA.Text)

        If sa5 > 500000 Then sa5 = 500000
        If Val(txtNBD.Text) > 35 Then D1.Item(0, 4).Value = False
        Dim P5 As Double = sa5 * 2.5 / 1000

        ' When row 4 is unticked, its amount and premium cells are blanked.
        If Not D1.Item(0, 4).Value = False Then

            D1.Item(2, 4).Value = sa5        '---sum assured-
            D1.Item(3, 4).Value = P5 '---premium----

            dototals()

        Else


            sa4 = 0

            D1.Item(2, 4).Value = ""
            D1.Item(3, 4).Value = ""
            dototals()

        End If


    End Sub
    '---------------- pension and riders grid fill start.. developed for 41-----------------------

    Private Sub FILLGRID41()

        ' RowCount is not set here, and row 4 is indexed below, so the grid must already have at
        ' least five rows.
        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text
        Dim plancode As String = txtPlanCode.Text
        Dim W_mode, quary As String
        Dim Term, ppt, age As Integer
        Dim sa, prm, P, FF As Double
        Dim MODFACK As Integer

        Term = Val(ComboPolTerm.Text)
        ppt = Val(ComboPPT.Text)
        W_mode = ComboMode.Text
        age = 0
        sa = Val(txtSA.Text)
        prm = 0

        ' Age comes from txtLBD, and only when the plan code is "41".
        If plancode = "41" Then age = Val(txtLBD.Text)


        ' The rate is keyed by the premium paying term ppt, not the policy term.
        quary = "select rate from TPrates where planno=41 and premterm =" & ppt & " and age=" & age

        '-----connection made-----
        Dim oledbconn As New OleDbConnection(m.strConnXLDB)
        ' A new connection is never open, so only the Open call has an effect.
        If oledbconn.State = ConnectionState.Open Then oledbconn.Close()
        oledbconn.Open()

        '-----define command--------
        Dim oledbcomm As OleDbCommand = New OleDbCommand(quary, oledbconn)
        '-----execute data reader -----
        Dim oleReader As OleDbDataReader
        oleReader = oledbcomm.ExecuteReader()
        oleReader.Read()
        TPrate = 0

        If oleReader.HasRows Then TPrate = oleReader.Item("rate")     '----premium rate---
        oledbconn.Close()
        oledbconn.Dispose()
        oledbconn = Nothing

        oledbcomm.Dispose()
        oledbcomm = Nothing


        MODFACK = 0
        P = 0
        FF = 0

        ' FF is 0.5 for 55000 to 100000, 1 above 100000, and 0 below 55000.
        If sa >= 55000 Then
            If sa >= 55000 And sa <= 100000 Then
                FF = 0.5
            Else
                FF = 1
            End If
        Else
            FF = 0
        End If

        ' The annual mode carries a 1.5 percent rebate. For example, TPrate 60 and sa 100000 give
        ' (60 - 0.9 - 0.5) * 100 = 5860.
        MODFACK = 1            '         Case "Annually"
        P = 1.5

        prm = ((TPrate - (TPrate * P / 100)) - FF) * sa / 1000
        ' An annual premium under 1200, checked before rounding, jumps to abort. That path blanks
        ' the row 0 premiums and skips the proposer checks and row 4.
        If prm < 1200 Then GoTo abort

        prm = Math.Round(prm / MODFACK)

        D1(3, 0).Value = prm


        ' The half-yearly and quarterly modes have no rebate. With the same figures, half-yearly
        ' is 59.5 * 100 / 2 = 2975.
        MODFACK = 2            '        Case "Half Yearly"
        P = 0

        prm = ((TPrate - (TPrate * P / 100)) - FF) * sa / 1000
        prm = Math.Round(prm / MODFACK)

        D1(4, 0).Value = prm


        MODFACK = 4              '      Case "Quarterly"
        P = 0

        prm = ((TPrate - (TPrate * P / 100)) - FF) * sa / 1000
        prm = Math.Round(prm / MODFACK)

        D1(5, 0).Value = prm

        ' The row 4 premiums are blanked first, so they stay blank if any proposer check below
        ' fails.
        D1(3, 4).Value = ""
        D1(4, 4).Value = ""
        D1(5, 4).Value = ""


        dototals()


        ' The proposer fields are checked in order. The first failure shows a message and moves
        ' focus there, and row 4 stays blank.
        If ComboNameTitle2.Text = "" Then

            MsgBox("Proposer's name title blank.", MsgBoxStyle.Information, m.strCompany)
            ComboNameTitle2.Focus()

        ElseIf txtLA2.Text = "" Then

            MsgBox("Proposer's Name Blank", MsgBoxStyle.Information, m.strCompany)

            txtLA2.Focus()

        ElseIf txtDOB2.Text = "" Then

            MsgBox("Proposer's DOB to be completed.", MsgBoxStyle.Information, m.strCompany)

            txtDOB2.Focus()

        ElseIf txtNBD2.Text <> "" And Val(txtNBD2.Text) >= 18 Then

            Dim duration3, age3 As Integer
            Dim quary3 As String

            ' The lookup duration is 21 minus the entry age. For example, entry age 5 gives
            ' duration 16.
            duration3 = 21 - Val(txtEntryAge.Text)

            age3 = Val(txtNBD2.Text)

            quary3 = ""
            ' The rate column is chosen by the proposer's age band, from under 26 up to 46 and
            ' over, and aliased as PWBrate.
            If age3 < 26 Then
                quary3 = "select age025  as PWBrate from PWBrates102and109  where duration =" & duration3

            ElseIf age3 > 25 And age3 < 31 Then
                quary3 = "select age2630 as PWBrate from PWBrates102and109  where duration =" & duration3

            ElseIf age3 > 30 And age3 < 36 Then
                quary3 = "select age3135 as PWBrate from PWBrates102and109  where duration =" & duration3

            ElseIf age3 > 35 And age3 < 41 Then
                quary3 = "select age3640 as PWBrate from PWBrates102and109  where duration =" & duration3

            ElseIf age3 > 40 And age3 < 46 Then
                quary3 = "select age4145 as PWBrate from PWBrates102and109  where duration =" & duration3

            ElseIf age3 > 45 Then
                quary3 = "select age4650 as PWBrate from PWBrates102and109  where duration =" & duration3

            End If

            '-----connection made-----
            Dim oledbconn3 As New OleDbConnection(m.strConnXLDB)
            If oledbconn3.State = ConnectionState.Open Then oledbconn3.Close()
            oledbconn3.Open()

            '-----define command--------
            Dim oledbcomm3 As OleDbCommand = New OleDbCommand(quary3, oledbconn3)
            '-----execute data reader -----
            Dim oleReader3 As OleDbDataReader
            oleReader3 = oledbcomm3.ExecuteReader()
            oleReader3.Read()
            Dim Prate3 As Double = 0

            ' With no matching row, Prate3 stays 0, so row 4 is set unticked and its premiums come
            ' out as 0.
            If oleReader3.HasRows Then Prate3 = oleReader3.Item("pwbrate")     '----premium rate---
            oledbconn3.Close()
            oledbconn3.Dispose()
            oledbconn3 = Nothing

            oledbcomm3.Dispose()
            oledbcomm3 = Nothing
            If Prate3 <> 0 Then

                D1.Item(0, 4).Value = True

            Else

                D1.Item(0, 4).Value = False

            End If

            ' Row 4 premiums are a percentage of the row 0 premiums, with the 1.5 percent rebate
            ' only on the annual one. For example, 5860 with Prate3 4 gives 5860 * 3.94 / 100 =
            ' 230.884, rounded to 231.
            D1(3, 4).Value = Math.Round(Val(D1.Item(3, 0).Value) * (Prate3 - (Prate3 * 1.5 / 100)) / 100)
            D1(4, 4).Value = Math.Round(Val(D1.Item(4, 0).Value) * (Prate3) / 100)
            D1(5, 4).Value = Math.Round(Val(D1.Item(5, 0).Value) * (Prate3) / 100)

            dototals()
        Else

            MsgBox("Proposer's age next birth day not complete.", MsgBoxStyle.Information, m.strCompany)
            txtNBD2.Focus()

        End If
        ' Exit Sub keeps the normal path from running into the abort block.
        Exit Sub
abort:

        ' Blanks the three base premiums and refreshes totals, leaving the row 4 cells already
        ' blanked earlier.
        D1(3, 0).Value = ""
        D1(4, 0).Value = ""
        D1(5, 0).Value = ""
        dototals()
    End Sub
    '---------------- pension and riders grid fill  for 43-----------------------
    Private Sub FILLGRID43()

        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text
        Dim plancode As String = txtPlanCode.Text
        Dim W_mode As String
        Dim Term, ppt As Integer

        Term = Val(ComboPolTerm.Text)
        ppt = Val(ComboPPT.Text)
        W_mode = ComboMode.Text

        ' No rate lookup is done for this plan. The entered premium text goes straight to column 8
        ' of row 0 before totals.
        D1.Item(8, 0).Value = txtPrm.Text

        dototals()

    End Sub
End Class
