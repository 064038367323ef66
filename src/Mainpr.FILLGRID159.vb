' Prices plan 159 on the Mainpr form. It reads sum assured, term, premium term, mode and ages from
' the form's controls, looks up rates in the TPrates and RidersRate159 tables, and writes premiums
' into grid D1, indexed as (column, row). Row 0 holds the basic plan, row 2 the term rider and row
' 4 the PWB rider; columns 3 to 6 hold the yearly, half-yearly, quarterly and monthly premiums,
' and column 8 holds the single premium. The regular-premium path fills the basic premiums, checks
' the proposer's details, then prices both riders, deriving PWB from the basic premiums already in
' the grid; the single-premium path fills column 8 and switches the riders off. Each lookup opens
' a fresh OleDb connection, reads only the first matching row and closes it, and dototals is
' called after each batch of grid changes.
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports AxAcroPDFLib
Imports AcroPDFLib
Imports System.Drawing.Printing
Imports System.Net.Http

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works entirely from the form's current control values. term and PPT take the combo text by
    ''' implicit String-to-Integer conversion, so a blank or non-numeric entry throws right after
    ''' the first three grid writes.
    ''' </summary>
    Private Sub FILLGRID159()

        ' Row 0 is ticked and given txtSA as its sum assured before any pricing, and column 2 of
        ' row 1 is zeroed.
        D1(2, 1).Value = 0

        D1(0, 0).Value = True

        D1(2, 0).Value = txtSA.Text


        Dim BasicRiskPlan As String, rowcount As Integer

        BasicRiskPlan = txtPlanCode.Text
        Dim term, PPT, NBD2 As Integer
        Dim mode As String

        term = ComboPolTerm.Text
        PPT = ComboPPT.Text
        mode = ComboMode.Text

        Dim EntryAge As Integer

        EntryAge = 0


        Dim Rate, sa5, exrates, md As Double
        Dim con3 As OleDb.OleDbConnection
        sa5 = (Val(txtSA.Text))
        Rate = 0

        ' EntryAge stays 0 unless txtPlanCode reads exactly "159", and every TPrates lookup below
        ' then uses age 0; Val reads leading digits and gives 0 for text that does not start with
        ' a number.
        If BasicRiskPlan = "159" Then

            EntryAge = Val(txtLBD.Text)


        End If

        txtEntryAge.Text = txtLBD.Text
        Dim Duration As Integer
        ' Duration comes from txtEntryAge, which is always copied from txtLBD, and selects the
        ' RidersRate159 row for both riders; an entry age of 5 gives duration 13.
        Duration = 18 - Val(txtEntryAge.Text)

        ' NBD2, the proposer's age next birthday, picks the age-band column of RidersRate159 for
        ' both riders.
        NBD2 = Val(txtNBD2.Text)

        ' The regular-premium path runs only when the premium term is not 1 and the mode does not
        ' start with "S"; either condition sends control to the single-premium path at the Else.
        If Not (ComboPPT.Text = "1" Or Mid(mode, 1, 1) = "S") Then

            Dim strFindRec As String
            strFindRec = "select rate from TPrates where planno=159 and premterm =" & PPT & " and age=" & EntryAge

            con3 = New OleDb.OleDbConnection(m.strConnXLDB)
            If con3.State = ConnectionState.Open Then con3.Close()
            con3.Open()

            Dim sqlQ1 As OleDbCommand, Sqlr1 As OleDbDataReader

            sqlQ1 = New OleDbCommand(strFindRec, con3)
            Sqlr1 = sqlQ1.ExecuteReader
            Sqlr1.Read()
            ' TPrate is a member of the form rather than a local, so other code sees the last rate
            ' read here. With no matching row it stays 0, and each premium reduces to -md × SA /
            ' 1000.
            TPrate = 0

            If Sqlr1.HasRows = True Then
                TPrate = Sqlr1("rate")

            End If

            con3.Close()
            con3.Dispose()
            con3 = Nothing
            sqlQ1.Dispose()
            sqlQ1 = Nothing

            exrates = 0
            rowcount = 0
            md = 0
            ' md takes 1 off the rate per thousand once the sum assured reaches 200000; 199999
            ' gives 0 and 200000 gives 1.
            md = If(sa5 >= 200000, 1, 0)

            'Yearly
            rowcount = 1
            ' The yearly rate is cut by 2 percent. With TPrate 50 and SA 300000: (50 - 1 - 1) ×
            ' 300 = 14400.
            exrates = 2
            Rate = (TPrate - (TPrate * exrates / 100) - (md)) * sa5 / 1000
            ' Math.Round without a mode rounds halves to the even neighbour, so 2.5 becomes 2 and
            ' 3.5 becomes 4.
            Rate = Math.Round(Rate / rowcount)
            D1(3, 0).Value = Rate

            'Half-Yearly
            rowcount = 2
            ' The half-yearly rate is cut by 1 percent and then halved: (50 - 0.5 - 1) × 300 / 2 =
            ' 7275.
            exrates = 1
            Rate = (TPrate - (TPrate * exrates / 100) - (md)) * sa5 / 1000
            Rate = Math.Round(Rate / rowcount)
            D1(4, 0).Value = Rate

            'Quarterly
            rowcount = 4
            ' Quarterly and monthly get no percentage cut: (50 - 1) × 300 = 14700, which gives
            ' 3675 a quarter and 1225 a month.
            exrates = 0
            Rate = (TPrate - (TPrate * exrates / 100) - (md)) * sa5 / 1000
            Rate = Math.Round(Rate / rowcount)
            D1(5, 0).Value = Rate

            'Monthly
            rowcount = 12
            exrates = 0
            Rate = (TPrate - (TPrate * exrates / 100) - (md)) * sa5 / 1000
            Rate = Math.Round(Rate / rowcount)
            D1(6, 0).Value = Rate
            ' The single-premium cell is zeroed so that only the modal premiums remain on the
            ' basic row.
            D1(8, 0).Value = 0

            ' PWB premium cells are blanked before the proposer checks, so an early exit leaves no
            ' PWB amounts from an earlier calculation.
            D1(3, 4).Value = ""
            D1(4, 4).Value = ""
            D1(5, 4).Value = ""
            D1(6, 4).Value = ""



            dototals()

            ' These checks run after the basic premiums and totals are written. A failure leaves
            ' the basic row priced and the riders not recalculated; it shows a message, focuses
            ' the field and returns.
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
            ' Val of a blank box is 0, so the second test alone also rejects blanks; the proposer
            ' must be at least 18 next birthday.
            If txtNBD2.Text = "" Or Val(txtNBD2.Text) < 18 Then
                MsgBox("Proposer's age next birth day not complete.", MsgBoxStyle.Information, m.strCompany)
                txtNBD2.Focus()
                Exit Sub
            End If

            Dim Sqlstr, Drate As String

            Drate = ""

            'TERM RIDER

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                ' The PWB row's tick follows the mode: it is cleared for modes starting with "S"
                ' and set otherwise.
                D1(0, 4).Value = False
            Else
                D1(0, 4).Value = True
            End If

            Dim sa6 As Double

            ' The term rider covers a fifth of the basic sum assured, capped at 100000; SA 300000
            ' gives 60000 and SA 800000 gives 100000.
            sa6 = Val(txtSA.Text) / 5
            If sa6 > 100000 Then sa6 = 100000

            rowcount = 1

            Sqlstr = ""

            ' Age bands are up to 25, 26–30, 31–35, 36–40, 41–45, and 46 upward in the age4650
            ' column. Because NBD2 is an Integer, the bands leave no gap and a column is always
            ' chosen.
            If NBD2 < 26 Then

                Sqlstr = "select age2025  as TRrate from RidersRate159  where duration =" & Duration
            ElseIf NBD2 > 25 And NBD2 < 31 Then
                Sqlstr = "select age2630 as TRrate from RidersRate159  where duration =" & Duration

            ElseIf NBD2 > 30 And NBD2 < 36 Then
                Sqlstr = "select age3135 as TRrate from RidersRate159  where duration =" & Duration
            ElseIf NBD2 > 35 And NBD2 < 41 Then
                Sqlstr = "select age3640 as TRrate from RidersRate159  where duration =" & Duration

            ElseIf NBD2 > 40 And NBD2 < 46 Then
                Sqlstr = "select age4145 as TRrate from RidersRate159  where duration =" & Duration

            ElseIf NBD2 > 45 Then
                Sqlstr = "select age4650 as TRrate from RidersRate159  where duration =" & Duration
            End If


            ' Type 'T' with mode 'Y' fetches the single yearly term-rider rate, and every modal
            ' rider premium below is derived from it.
            Sqlstr = Sqlstr & " and type= 'T' and mode = 'Y' "

            con3 = New OleDb.OleDbConnection(m.strConnXLDB)
            If con3.State = ConnectionState.Open Then con3.Close()
            con3.Open()

            Dim sa62 As Double

            Dim sqlQT As OleDbCommand, SqlrT As OleDbDataReader
            sqlQT = New OleDbCommand(Sqlstr, con3)

            ' The Finally closes the connection even if the query throws, and the exception still
            ' leaves this method.
            Try
                SqlrT = sqlQT.ExecuteReader
                SqlrT.Read()

                sa62 = 0
                ' If no rate row matches, the rider rate stays 0.
                If SqlrT.HasRows Then sa62 = SqlrT("trrate")
            Finally
                con3.Close()
            End Try
            con3.Dispose()
            con3 = Nothing
            sqlQT.Dispose()
            sqlQT = Nothing


            ' The term rider is priced only if its row is already ticked; otherwise its cover and
            ' premiums are zeroed. With cover 60000 and rate 2, it gives 120 a year, 60 a
            ' half-year, 30 a quarter and 10 a month, since rowcount is 1.
            If D1(0, 2).Value <> True Then

                D1(2, 2).Value = 0
                D1(3, 2).Value = 0
                D1(4, 2).Value = 0
                D1(5, 2).Value = 0
                D1(6, 2).Value = 0

            Else
                D1(0, 2).Value = True
                D1(2, 2).Value = sa6

                D1(3, 2).Value = Math.Round((sa6 * sa62 * rowcount) / 1000)

                D1(4, 2).Value = Math.Round((sa6 * sa62 * rowcount) / 2000)

                D1(5, 2).Value = Math.Round((sa6 * sa62 * rowcount) / 4000)

                D1(6, 2).Value = Math.Round((sa6 * sa62 * rowcount) / 12000)

            End If

            ' PWB is priced from each mode's basic premium, read back from D1(3..6, 0), so it
            ' depends on the basic premiums written above.
            If Mid(mode, 1, 1) <> "S" Then

                'PWB
                If NBD2 < 26 Then

                    Sqlstr = "select age2025  as PWBrate from RidersRate159  where duration =" & Duration
                ElseIf NBD2 > 25 And NBD2 < 31 Then
                    Sqlstr = "select age2630 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 30 And NBD2 < 36 Then
                    Sqlstr = "select age3135 as PWBrate from RidersRate159  where duration =" & Duration
                ElseIf NBD2 > 35 And NBD2 < 41 Then
                    Sqlstr = "select age3640 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 40 And NBD2 < 46 Then
                    Sqlstr = "select age4145 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 45 Then
                    Sqlstr = "select age4650 as PWBrate from RidersRate159  where duration =" & Duration
                End If


                ' The PWB queries reuse the same age-band column and duration, and only the mode
                ' letter changes between them.
                Sqlstr = Sqlstr & " and type= 'W' and mode = 'Y' "


                Dim sa61 As Double

                Dim SqlQ As OleDbCommand, SQLR As OleDbDataReader

                con3 = New OleDb.OleDbConnection(m.strConnXLDB)
                If con3.State = ConnectionState.Open Then con3.Close()
                con3.Open()
                SqlQ = New OleDbCommand(Sqlstr, con3)
                SQLR = SqlQ.ExecuteReader
                SQLR.Read()

                sa61 = 0
                If SQLR.HasRows Then sa61 = SQLR("pwbrate")

                con3.Close()
                con3.Dispose()
                con3 = Nothing
                SqlQ.Dispose()
                SqlQ = Nothing

                ' The yearly PWB premium is the basic yearly premium × rate × 0.98 / 100; 14400 ×
                ' 3 × 0.98 / 100 = 423.36, which rounds to 423.
                D1(3, 4).Value = Math.Round(Val(D1(3, 0).Value) * sa61 * 0.98 / 100)

                'PWB 6MY
                Sqlstr = ""
                If NBD2 < 26 Then

                    Sqlstr = "select age2025  as PWBrate from RidersRate159  where duration =" & Duration
                ElseIf NBD2 > 25 And NBD2 < 31 Then
                    Sqlstr = "select age2630 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 30 And NBD2 < 36 Then
                    Sqlstr = "select age3135 as PWBrate from RidersRate159  where duration =" & Duration
                ElseIf NBD2 > 35 And NBD2 < 41 Then
                    Sqlstr = "select age3640 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 40 And NBD2 < 46 Then
                    Sqlstr = "select age4145 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 45 Then
                    Sqlstr = "select age4650 as PWBrate from RidersRate159  where duration =" & Duration
                End If


                Sqlstr = Sqlstr & " and type= 'W' and mode = 'H' "

                con3 = New OleDb.OleDbConnection(m.strConnXLDB)
                If con3.State = ConnectionState.Open Then con3.Close()
                con3.Open()
                sqlQ1 = New OleDbCommand(Sqlstr, con3)
                Sqlr1 = sqlQ1.ExecuteReader
                Sqlr1.Read()
                ' With no matching row, the rate for this mode is 0 and so is its PWB premium.
                If Sqlr1.HasRows Then sa61 = Sqlr1("pwbrate") Else sa61 = 0

                con3.Close()
                con3.Dispose()
                con3 = Nothing
                sqlQ1.Dispose()
                sqlQ1 = Nothing

                ' The half-yearly factor is 0.99: 7275 × 3 × 0.99 / 100 = 216.07, which rounds to
                ' 216.
                D1(4, 4).Value = Math.Round(Val(D1(4, 0).Value) * sa61 * 0.99 / 100)

                'PWB QY
                Sqlstr = ""
                If NBD2 < 26 Then

                    Sqlstr = "select age2025  as PWBrate from RidersRate159  where duration =" & Duration
                ElseIf NBD2 > 25 And NBD2 < 31 Then
                    Sqlstr = "select age2630 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 30 And NBD2 < 36 Then
                    Sqlstr = "select age3135 as PWBrate from RidersRate159  where duration =" & Duration
                ElseIf NBD2 > 35 And NBD2 < 41 Then
                    Sqlstr = "select age3640 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 40 And NBD2 < 46 Then
                    Sqlstr = "select age4145 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 45 Then
                    Sqlstr = "select age4650 as PWBrate from RidersRate159  where duration =" & Duration
                End If


                Sqlstr = Sqlstr & " and type= 'W' and mode = 'Q' "
                con3 = New OleDb.OleDbConnection(m.strConnXLDB)
                If con3.State = ConnectionState.Open Then con3.Close()
                con3.Open()
                sqlQ1 = New OleDbCommand(Sqlstr, con3)
                Sqlr1 = sqlQ1.ExecuteReader
                Sqlr1.Read()

                If Sqlr1.HasRows Then sa61 = Sqlr1("pwbrate") Else sa61 = 0

                con3.Close()
                con3.Dispose()
                con3 = Nothing
                sqlQ1.Dispose()
                sqlQ1 = Nothing

                ' Quarterly and monthly PWB premiums have no factor: 3675 × 3 / 100 = 110.25,
                ' which rounds to 110.
                D1(5, 4).Value = Math.Round(Val(D1(5, 0).Value) * sa61 / 100)

                'PWB MY
                Sqlstr = ""
                If NBD2 < 26 Then

                    Sqlstr = "select age2025  as PWBrate from RidersRate159  where duration =" & Duration
                ElseIf NBD2 > 25 And NBD2 < 31 Then
                    Sqlstr = "select age2630 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 30 And NBD2 < 36 Then
                    Sqlstr = "select age3135 as PWBrate from RidersRate159  where duration =" & Duration
                ElseIf NBD2 > 35 And NBD2 < 41 Then
                    Sqlstr = "select age3640 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 40 And NBD2 < 46 Then
                    Sqlstr = "select age4145 as PWBrate from RidersRate159  where duration =" & Duration

                ElseIf NBD2 > 45 Then
                    Sqlstr = "select age4650 as PWBrate from RidersRate159  where duration =" & Duration
                End If


                Sqlstr = Sqlstr & " and type= 'W' and mode = 'M' "

                con3 = New OleDb.OleDbConnection(m.strConnXLDB)
                If con3.State = ConnectionState.Open Then con3.Close()
                con3.Open()

                Sqlr1 = New OleDbCommand(Sqlstr, con3).ExecuteReader
                Sqlr1.Read()
                If Sqlr1.HasRows Then sa61 = Sqlr1("pwbrate") Else sa61 = 0

                con3.Close()

                D1(6, 4).Value = Math.Round(Val(D1(6, 0).Value) * sa61 / 100)

                dototals()

            Else

                ' When the mode starts with "S", the whole PWB row from column 2 to column 8 is
                ' zeroed instead of priced.
                D1(2, 4).Value = 0
                D1(3, 4).Value = 0
                D1(4, 4).Value = 0
                D1(5, 4).Value = 0
                D1(6, 4).Value = 0
                D1(7, 4).Value = 0
                D1(8, 4).Value = 0

                dototals()

            End If

        Else
            Dim Sqlstr As String
            ' The single-premium rate is looked up by policy term with premium term 1, not by PPT.
            Sqlstr = "select rate from TPrates where planno=159" & " and term = " & term - 0 & " and premterm=1 and age = " & EntryAge

            con3 = New OleDb.OleDbConnection(m.strConnXLDB)
            If con3.State = ConnectionState.Open Then con3.Close()
            con3.Open()

            Dim Sqlr As OleDbDataReader

            Sqlr = New OleDbCommand(Sqlstr, con3).ExecuteReader
            Sqlr.Read()
            TPrate = 0

            If Sqlr.HasRows = True Then
                TPrate = Sqlr("rate")

            End If

            con3.Close()

            md = 0

            md = If(sa5 >= 200000, 1, 0)

            ' The single premium takes the md reduction but no frequency cut; TPrate 400 with SA
            ' 300000 gives (400 - 1) × 300 = 119700, shown in txtPrm and column 8.
            Rate = (TPrate - (md)) * sa5 / 1000
            Rate = Math.Round(Rate)


            txtPrm.Text = Math.Round(Rate)

            D1(8, 0).Value = Rate
            ' Modal basic premiums are zeroed, so column 8 is the only basic premium.
            D1(3, 0).Value = 0
            D1(4, 0).Value = 0
            D1(5, 0).Value = 0
            D1(6, 0).Value = 0

            Dim sa6 As Double

            sa6 = Val(txtSA.Text) / 5
            If sa6 > 100000 Then sa6 = 100000

            D1(2, 2).Value = sa6.ToString

            Dim sa61 As Double
            Dim Drate As String
            Drate = ""

            If NBD2 < 26 Then

                Drate = "select age2025  as TRrate from RidersRate159  where duration =" & Duration
            ElseIf NBD2 > 25 And NBD2 < 31 Then
                Drate = "select age2630 as TRrate from RidersRate159  where duration =" & Duration

            ElseIf NBD2 > 30 And NBD2 < 36 Then
                Drate = "select age3135 as TRrate from RidersRate159  where duration =" & Duration
            ElseIf NBD2 > 35 And NBD2 < 41 Then
                Drate = "select age3640 as TRrate from RidersRate159  where duration =" & Duration

            ElseIf NBD2 > 40 And NBD2 < 46 Then
                Drate = "select age4145 as TRrate from RidersRate159  where duration =" & Duration

            ElseIf NBD2 > 45 Then
                Drate = "select age4650 as TRrate from RidersRate159  where duration =" & Duration
            End If


            Drate = Drate & " and type= 'T' and mode = 'G' "

            con3 = New OleDb.OleDbConnection(m.strConnXLDB)
            If con3.State = ConnectionState.Open Then con3.Close()
            con3.Open()
            Dim sqlQT As OleDbCommand, SqlrT As OleDbDataReader

            sqlQT = New OleDbCommand(Drate, con3)
            SqlrT = sqlQT.ExecuteReader
            SqlrT.Read()

            sa61 = 0
            If SqlrT.HasRows Then sa61 = SqlrT("trrate")

            con3.Close()
            con3.Dispose()
            con3 = Nothing
            sqlQT.Dispose()
            sqlQT = Nothing

            ' Riders are switched off for single premiums: the term rider row is unticked and
            ' zeroed, rows 1, 3 and 4 are unticked, and PWB premiums are blanked before dototals
            ' runs.
            D1(0, 2).Value = False
            D1(2, 2).Value = 0
            D1(3, 2).Value = 0
            D1(4, 2).Value = 0
            D1(5, 2).Value = 0
            D1(6, 2).Value = 0
            D1(7, 2).Value = 0
            D1(8, 2).Value = 0

            D1(0, 1).Value = False
            D1(0, 3).Value = False
            D1(0, 4).Value = False
            D1(3, 4).Value = ""
            D1(4, 4).Value = ""
            D1(5, 4).Value = ""
            D1(6, 4).Value = ""
            dototals()

        End If

    End Sub

End Class
