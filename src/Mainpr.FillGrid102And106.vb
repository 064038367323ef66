' Prices two plans on the D1 grid: it reads rates per 1000 of sum assured from an OLE DB database
' and writes rounded instalment premiums into grid rows, using row 0 for the base premium, row 1
' for an MWPB cover row and row 4 for a loading row. Each routine takes the sum assured, age and
' term inputs from the form's controls, queries TPrates, and leaves the rate it read in the
' class-level TPrate. It then applies the same sum-assured rebate bands and writes the results.
' dototals is called after each group of grid writes, and the grid's checkbox column (column 0)
' decides which rows are priced.
Imports System.Data.OleDb

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses between regular and single-premium pricing for plan 102. For regular premiums it
    ''' fills base columns 3 to 6 and then, only if the proposer's details pass validation, adds a
    ''' waiver loading in row 4. For a single premium it fills column 8 only.
    ''' </summary>
    Private Sub FILLGRID102()

        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True 'base
        D1.Item(2, 0).Value = txtSA.Text

        Dim PlanNo As String, PT, PPT, d22 As Integer, d9, d10, d11 As Double
        Dim strMode As String
        PlanNo = txtPlanCode.Text
        PT = ComboPolTerm.Text
        PPT = ComboPPT.Text
        strMode = ComboMode.Text
        Dim x1 As Integer = 0
        d22 = 0
        d10 = Val(txtSA.Text)
        Dim Pr As Double
        Pr = 0
        If PlanNo = "102" Then
            ' For plan 102 the rating age comes from txtLBD. For any other plan code d22 stays 0,
            ' and the queries below look up age 0.
            d22 = Val(txtLBD.Text)
        End If

        ' A premium term of "1" or a mode whose text starts with "S" takes the single-premium
        ' branch at the Else. Every other combination is priced as regular instalments.
        If Not (ComboPPT.Text = "1" Or Mid(strMode, 1, 1) = "S") Then

            Dim strSQL As String = "select rate from TPrates where planno=102 and premterm =" & PPT & " and age=" & d22
            Dim OleDbConnection1 As New OleDbConnection(m.strConnXLDB)
            If OleDbConnection1.State = ConnectionState.Open Then OleDbConnection1.Close()
            OleDbConnection1.Open()
            Dim OleDbCommand32 As New OleDbCommand(strSQL, OleDbConnection1)
            Dim Reader32 As OleDbDataReader = OleDbCommand32.ExecuteReader()
            Reader32.Read()
            ' TPrate is reset before the check, so a missing table row gives a rate of 0 and
            ' therefore zero premiums, not the previous plan's rate.
            TPrate = 0
            If Reader32.HasRows = True Then
                TPrate = Reader32.Item("rate")
            End If
            OleDbConnection1.Close()
            OleDbConnection1.Dispose()
            OleDbConnection1 = Nothing
            OleDbCommand32.Dispose()
            OleDbCommand32 = Nothing

            x1 = 0
            d11 = 0
            Dim k22 As Double
            k22 = 0
            ' Rebate per 1000 by sum assured: below 55000 it is 0, from 55000 to 100000 inclusive
            ' it is 1, and above 100000 it is 2. For example, 100000 gives 1 and 100001 gives 2.
            If d10 >= 55000 Then
                If d10 >= 55000 And d10 <= 100000 Then
                    k22 = 1
                Else
                    k22 = 2
                End If
            Else
                k22 = 0
            End If

            ' Each column uses (rate less d11 percent, less the rebate) × SA / 1000, divided by x1
            ' and then rounded. Column 3 takes 3% off with x1 = 1. With rate 50 and SA 100000: (50
            ' − 1.5 − 1) × 100 = 4750.
            x1 = 1
            d11 = 3
            d9 = (TPrate - ((TPrate * d11) / 100) - k22) * d10 / 1000
            d9 = d9 / x1
            d9 = System.Math.Round(d9)
            D1.Item(3, 0).Value = d9

            x1 = 2
            d11 = 1.5
            ' Column 4 takes 1.5% off and divides by 2. With the same inputs: (50 − 0.75 − 1) ×
            ' 100 / 2 = 2412.5, which Math.Round's default to-even rule turns into 2412.
            d9 = (TPrate - ((TPrate * d11) / 100) - k22) * d10 / 1000
            d9 = d9 / x1
            d9 = System.Math.Round(d9)
            D1.Item(4, 0).Value = d9

            x1 = 4
            d11 = 0
            d9 = (TPrate - ((TPrate * d11) / 100) - k22) * d10 / 1000
            d9 = d9 / x1
            d9 = System.Math.Round(d9)
            D1.Item(5, 0).Value = d9

            x1 = 12
            d11 = 0
            d9 = (TPrate - ((TPrate * d11) / 100) - k22) * d10 / 1000
            d9 = d9 / x1
            d9 = System.Math.Round(d9)
            D1.Item(6, 0).Value = d9
            ' The single-premium cell is cleared so that it is not counted alongside the
            ' instalments.
            D1.Item(8, 0).Value = 0

            ' The loading row is zeroed before validation, so if validation fails the loading
            ' stays at zero in the totals.
            D1.Item(3, 4).Value = "0"
            D1.Item(4, 4).Value = "0"
            D1.Item(5, 4).Value = "0"
            D1.Item(6, 4).Value = "0"
            D1.Item(7, 4).Value = "0"

            dototals()

            ' Only the first blank or invalid proposer field is reported and focused. The loading
            ' is computed only when every check passes, so the proposer's age next birthday is at
            ' least 18 beyond this point.
            If ComboNameTitle2.Text = "" Then
                MsgBox("Proposer's name title blank.", MsgBoxStyle.Information, m.strCompany)
                ComboNameTitle2.Focus()
            ElseIf txtLA2.Text = "" Then
                MsgBox("Proposer's Name Blank", MsgBoxStyle.Information, m.strCompany)
                txtLA2.Focus()
            ElseIf txtDOB2.Text = "" Then
                MsgBox("Proposer's DOB to be completed.", MsgBoxStyle.Information, m.strCompany)
                txtDOB2.Focus()
            ElseIf txtNBD2.Text = "" Or Val(txtNBD2.Text) < 18 Then
                MsgBox("Proposer's age next birth day not complete.", MsgBoxStyle.Information, m.strCompany)
                txtNBD2.Focus()
            Else
                txtEntryAge.Text = txtLBD.Text
                Dim PW_N As Integer
                Dim ageofProposer As Integer

                ' The waiver duration is the years until the life assured reaches 18. For example,
                ' an entry age of 5 gives duration 13.
                PW_N = 18 - Val(txtEntryAge.Text)
                ageofProposer = Val(txtNBD2.Text)

                Dim strSQL_1 As String = ""
                ' Each proposer age picks a column of PWBrates102and109. Because ages below 18
                ' were rejected above, every reachable age falls into exactly one band, with 46
                ' and over all using age4650.
                If ageofProposer < 26 Then
                    strSQL_1 = "select age025  as PWBrate from PWBrates102and109  where duration =" & PW_N

                ElseIf ageofProposer > 25 And ageofProposer < 31 Then
                    strSQL_1 = "select age2630 as PWBrate from PWBrates102and109  where duration =" & PW_N

                ElseIf ageofProposer > 30 And ageofProposer < 36 Then
                    strSQL_1 = "select age3135 as PWBrate from PWBrates102and109  where duration =" & PW_N

                ElseIf ageofProposer > 35 And ageofProposer < 41 Then
                    strSQL_1 = "select age3640 as PWBrate from PWBrates102and109  where duration =" & PW_N

                ElseIf ageofProposer > 40 And ageofProposer < 46 Then
                    strSQL_1 = "select age4145 as PWBrate from PWBrates102and109  where duration =" & PW_N

                ElseIf ageofProposer > 45 Then
                    strSQL_1 = "select age4650 as PWBrate from PWBrates102and109  where duration =" & PW_N
                End If

                Dim OleDbConnection11 As New OleDbConnection(m.strConnXLDB)
                If OleDbConnection11.State = ConnectionState.Open Then OleDbConnection11.Close()
                OleDbConnection11.Open()
                Dim OLEDBCMND11 As New OleDbCommand(strSQL_1, OleDbConnection11)
                Dim OleDbReader11 As OleDbDataReader = OLEDBCMND11.ExecuteReader
                ' If no row matches the duration, WPBR stays 0 and every loading cell below
                ' becomes 0.
                Dim WPBR As Double = 0
                If OleDbReader11.Read() = True Then
                    WPBR = OleDbReader11.Item("pwbrate")
                End If

                OleDbConnection11.Close()
                OleDbConnection11.Dispose()
                OleDbConnection11 = Nothing
                OLEDBCMND11.Dispose()
                OLEDBCMND11 = Nothing

                '% loading for premium waived
                D1.Item(0, 4).Value = True
                ' Each loading is the row-0 premium × WPBR / 100, with the column 3 and 4 results
                ' scaled again by 0.97 and 0.985. For example, 4750 × 2 × 0.97 / 100 = 92.15
                ' rounds to 92.
                D1.Item(3, 4).Value = System.Math.Round(Val(D1.Item(3, 0).Value) * WPBR * 0.97 / 100)
                D1.Item(4, 4).Value = System.Math.Round(Val(D1.Item(4, 0).Value) * WPBR * 0.985 / 100)
                D1.Item(5, 4).Value = System.Math.Round(Val(D1.Item(5, 0).Value) * WPBR / 100)
                D1.Item(6, 4).Value = System.Math.Round(Val(D1.Item(6, 0).Value) * WPBR / 100)
                D1.Item(7, 4).Value = System.Math.Round(Val(D1.Item(7, 0).Value) * WPBR / 100)

                ' Rows 1 to 3 are unticked, which leaves the base row and the loading row as the
                ' only ticked rows before the totals are recomputed.
                D1.Item(0, 1).Value = False
                D1.Item(0, 2).Value = False
                D1.Item(0, 3).Value = False

                dototals()
            End If
        Else

            ' The single-premium rate is keyed on the policy term with premterm fixed at 1, unlike
            ' the regular query, which ignores the term.
            Dim strSQL As String = "select rate from TPrates where planno=102 and term = " & PT & " and premterm=1 and age = " & d22
            Dim OleDbConnection1 As New OleDbConnection(m.strConnXLDB)
            If OleDbConnection1.State = ConnectionState.Open Then OleDbConnection1.Close()
            OleDbConnection1.Open()
            Dim OleDbCommand3 As New OleDbCommand(strSQL, OleDbConnection1)
            Dim Reader3 As OleDbDataReader = OleDbCommand3.ExecuteReader()
            Reader3.Read()
            TPrate = 0
            If Reader3.HasRows = True Then
                TPrate = Reader3.Item("rate")
            End If
            OleDbConnection1.Close()
            OleDbConnection1.Dispose()
            OleDbConnection1 = Nothing
            OleDbCommand3.Dispose()
            OleDbCommand3 = Nothing

            ' Here the rebate is taken straight off the rate, with no percentage discount. For
            ' example, rate 40 and SA 80000 give (40 − 1) × 80 = 3120.
            If d10 < 55000 Then
                TPrate = TPrate - 0
            ElseIf d10 >= 55000 And d10 <= 100000 Then
                TPrate = TPrate - 1
            ElseIf d10 > 100000 Then
                TPrate = TPrate - 2
            End If

            d9 = TPrate * d10 / 1000
            d9 = d9 / 1
            d9 = System.Math.Round(d9)

            ' The single premium goes into column 8. Instalment columns 3 to 6 and the loading row
            ' are zeroed, so they add nothing to the totals.
            D1.Item(8, 0).Value = d9
            D1.Item(3, 0).Value = 0
            D1.Item(4, 0).Value = 0
            D1.Item(5, 0).Value = 0
            D1.Item(6, 0).Value = 0
            D1.Item(3, 4).Value = "0"
            D1.Item(4, 4).Value = "0"
            D1.Item(5, 4).Value = "0"
            D1.Item(6, 4).Value = "0"
            D1.Item(7, 4).Value = "0"
            dototals()
        End If

    End Sub

    ''' <summary>
    ''' Prices plan 106 with five base instalment columns, an optional per-1000 age extra, and then
    ''' an MWPB row whose cover is derived from the sum assured. The MWPB row is priced only when
    ''' its checkbox is ticked and the age next birthday is between 18 and 60.
    ''' </summary>
    Private Sub FillGrid106()

        D1.Item(2, 1).Value = 0
        D1.Item(0, 2).Value = False 'mwpb
        D1.Item(0, 3).Value = False 'mpp1
        D1.Item(0, 4).Value = False 'mpp2
        D1.Item(0, 0).Value = True 'base
        D1.Item(2, 0).Value = txtSA.Text


        Dim PlanNo As String, PT, PPT, d22 As Integer, d9, d10, d11 As Double
        Dim strMode, strSQL1 As String
        PlanNo = txtPlanCode.Text
        PT = ComboPolTerm.Text
        PPT = ComboPPT.Text
        strMode = ComboMode.Text
        Dim x1 As Integer = 0
        d22 = 0
        d10 = Val(txtSA.Text)
        Dim Pr As Double
        Pr = 0
        If PlanNo = "106" Then
            ' For plan 106 the rating age is age next birthday (txtNBD), not the last-birthday age
            ' that plan 102 uses.
            d22 = Val(txtNBD.Text)
        End If
        ' The query is built from eight pieces. Assigning the numeric plan number and the age into
        ' the String array converts them to text before String.Concat joins them.
        Dim x(7) As String
        x(0) = "select rate from TPrates where planno="
        x(1) = Val(PlanNo)
        x(2) = "and term ="
        x(3) = PT
        x(4) = " and premterm ="
        x(5) = PPT
        x(6) = " and age="
        x(7) = d22
        strSQL1 = String.Concat(x)
        Dim OleDbConnection12 As New OleDbConnection(m.strConnXLDB)
        If OleDbConnection12.State = ConnectionState.Closed Then
            OleDbConnection12.Open()
        End If
        Dim AxOleDbCommand2 As New OleDbCommand(strSQL1, OleDbConnection12)
        Dim AxReader2 As OleDbDataReader = AxOleDbCommand2.ExecuteReader()
        AxReader2.Read()
        ' As in plan 102, a missing rate row leaves TPrate at 0 and the premiums below at 0.
        TPrate = 0
        If AxReader2.HasRows = True Then
            TPrate = AxReader2.Item("rate")
        End If
        OleDbConnection12.Close()
        OleDbConnection12.Dispose()
        OleDbConnection12 = Nothing
        AxOleDbCommand2.Dispose()
        AxOleDbCommand2 = Nothing

        x1 = 0
        d11 = 0
        Dim k22 As Double
        k22 = 0
        If d10 >= 55000 Then
            If d10 >= 55000 And d10 <= 100000 Then
                k22 = 1
            Else
                k22 = 2
            End If
        Else
            k22 = 0
        End If

        x1 = 1
        d11 = 3
        d9 = (TPrate - ((TPrate * d11) / 100) - k22) * d10 / 1000
        '''' 106 age Extra rate added on 15-08-2013

        If CBageExtraPrm.Checked = True AndAlso txtAgeExtraRate.Text <> "" Then
            If IsNumeric(txtAgeExtraRate.Text) = True Then
                d9 = d9 + (d10 * Val(txtAgeExtraRate.Text)) / 1000
            End If
        End If

        d9 = d9 / x1
        d9 = System.Math.Round(d9)
        D1.Item(3, 0).Value = d9

        x1 = 2
        d11 = 1.5
        d9 = (TPrate - ((TPrate * d11) / 100) - k22) * d10 / 1000

        '''' age extra
        If CBageExtraPrm.Checked = True AndAlso txtAgeExtraRate.Text <> "" Then
            If IsNumeric(txtAgeExtraRate.Text) = True Then
                d9 = d9 + (d10 * Val(txtAgeExtraRate.Text)) / 1000
            End If
        End If

        d9 = d9 / x1
        d9 = System.Math.Round(d9)

        D1.Item(4, 0).Value = d9

        x1 = 4
        d11 = 0
        d9 = (TPrate - ((TPrate * d11) / 100) - k22) * d10 / 1000

        '''' age extra
        If CBageExtraPrm.Checked = True AndAlso txtAgeExtraRate.Text <> "" Then
            If IsNumeric(txtAgeExtraRate.Text) = True Then
                d9 = d9 + (d10 * Val(txtAgeExtraRate.Text)) / 1000
            End If
        End If
        d9 = d9 / x1
        d9 = System.Math.Round(d9)
        D1.Item(5, 0).Value = d9

        x1 = 12
        d11 = 0
        d9 = (TPrate - ((TPrate * d11) / 100) - k22) * d10 / 1000

        '''' age extra
        If CBageExtraPrm.Checked = True AndAlso txtAgeExtraRate.Text <> "" Then
            If IsNumeric(txtAgeExtraRate.Text) = True Then
                d9 = d9 + (d10 * Val(txtAgeExtraRate.Text)) / 1000
            End If
        End If
        d9 = d9 / x1
        d9 = System.Math.Round(d9)
        D1.Item(6, 0).Value = d9

        x1 = 12
        d11 = -5
        ' With d11 = −5 the rate is raised by 5% rather than discounted, and the result is divided
        ' by 12. For example, rate 50, SA 100000 and rebate 1 give (52.5 − 1) × 100 / 12 = 429.17,
        ' which rounds to 429.
        d9 = (TPrate - ((TPrate * d11) / 100) - k22) * d10 / 1000

        '''' age extra
        If CBageExtraPrm.Checked = True AndAlso txtAgeExtraRate.Text <> "" Then
            If IsNumeric(txtAgeExtraRate.Text) = True Then
                d9 = d9 + (d10 * Val(txtAgeExtraRate.Text)) / 1000
            End If
        End If
        d9 = d9 / x1
        d9 = System.Math.Round(d9)


        D1.Item(7, 0).Value = d9

        ' The base premiums are totalled before the MWPB row is examined, so every exit below
        ' still leaves the base totals current.
        dototals()


        Dim k20 As Double
        k20 = D1.Item(2, 1).Value
        '''''  MWPB
        If D1.Item(0, 1).Value = False Then
            k20 = 0
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            D1.Item(7, 1).Value = 0
            dototals()
            Exit Sub
        End If

        ' Outside ages 18 to 60 the MWPB row is unticked as well as cleared, so the user cannot
        ' keep it selected for that age.
        If Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 60 Then
            k20 = 0
            D1.Item(0, 1).Value = False
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            D1.Item(7, 1).Value = 0
            dototals()
            Exit Sub
        End If

        If D1.Item(0, 1).Value = True Then


            ' A DBNull cover cell is turned into 0 so that the comparisons below treat it as "no
            ' cover entered".
            If IsDBNull(D1.Item(2, 1).Value) = True Then
                D1.Item(2, 1).Value = 0
            End If
            ' If no cover was entered, it defaults to the sum assured, capped at 5000000.
            If Val(D1.Item(2, 1).Value) = 0 Then
                k20 = Val(txtSA.Text)
                If k20 > 5000000 Then k20 = 5000000

                D1.Item(2, 1).Value = k20
                ' The MWPB premium is 1 per 1000 of cover, divided by 1, 2, 4 and 12 for columns 3
                ' to 6. Column 7 repeats the divide-by-12 figure. For example, cover 135000 gives
                ' 135, 67.5→68, 33.75→34 and 11.25→11.
                d11 = k20 * (1 / 1000)
                D1.Item(3, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 2
                D1.Item(4, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 4
                D1.Item(5, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 12
                D1.Item(6, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 12
                D1.Item(7, 1).Value = System.Math.Round(d11)
                dototals()

            ElseIf Val(D1.Item(2, 1).Value) >= Val(txtSA.Text) Then
                k20 = Val(txtSA.Text)
                If k20 > 5000000 Then k20 = 5000000

                D1.Item(2, 1).Value = k20
                d11 = k20 * (1 / 1000)
                D1.Item(3, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 2
                D1.Item(4, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 4
                D1.Item(5, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 12
                D1.Item(6, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 12
                D1.Item(7, 1).Value = System.Math.Round(d11)
                dototals()

            ElseIf Val(D1.Item(2, 1).Value) > 0 And Val(D1.Item(2, 1).Value) < Val(txtSA.Text) Then
                k20 = Val(D1.Item(2, 1).Value)
                If k20 > 5000000 Then k20 = 5000000
                If k20 < 25000 Then k20 = 0
                If k20 Mod 5000 > 0 Then k20 = k20 - (k20 Mod 5000)

                D1.Item(2, 1).Value = k20
                d11 = k20 * (1 / 1000)
                D1.Item(3, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 2
                D1.Item(4, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 4
                D1.Item(5, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 12
                D1.Item(6, 1).Value = System.Math.Round(d11)
                d11 = k20 * (1 / 1000) / 12
                D1.Item(7, 1).Value = System.Math.Round(d11)
                dototals()
            End If


        End If

    End Sub
End Class
