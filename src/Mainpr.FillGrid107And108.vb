' Fills the premium grid D1 for two plan codes, through two methods that share one body apart from
' the plan code that enables the age lookup. Each method reads the sum assured, terms and age from
' the form. It fetches one rate from the TPrates table over the OleDb connection string
' m.strConnXLDB into the shared TPrate field, then writes five per-frequency premiums into row 0.
' It then recomputes row 1 as a flat one-per-thousand premium on a cover capped at 5,000,000,
' gated by the row 1 flag and an age of 18 to 60. dototals runs after row 0 and again after each
' row 1 outcome that writes cells, so totals follow the cells just written.
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf


Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Row 0 holds the base plan and row 1 a second cover. Columns 3 to 7 hold five premiums that
    ''' divide the annual amount by 1, 2, 4, 12 and 12. ComboPolTerm and ComboPPT must hold integer
    ''' text, because assigning their Text to an Integer throws InvalidCastException otherwise.
    ''' </summary>
    Private Sub FillGrid107()
        ' Row 1's amount is reset before anything else, so the row 1 logic further down starts
        ' from whatever this cell holds after the first dototals call.
        D1.Item(2, 1).Value = 0
        ' Rows 2 to 4 lose their column 0 flag and row 0 gets it on every call; row 1's flag is
        ' left as the user set it and is read later.
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False
        D1.Item(0, 0).Value = True

        ' Column 2 of row 0 takes the raw text, but the arithmetic uses Val, which reads leading
        ' digits only, so "50000x" counts as 50000 and blank text as 0.
        D1.Item(2, 0).Value = txtSA.Text

        Dim PNo As String = txtPlanCode.Text
        Dim PT As Integer = ComboPolTerm.Text
        Dim PPT As Integer = ComboPPT.Text
        Dim pm As String = ComboMode.Text
        Dim age As Integer = 0
        Dim basicsa As Double = Val(txtSA.Text)
        Dim Premium As Double = 0
        Dim AgeCompo As Double = 0

        ' Age is taken only for plan code 107; any other code queries with age 0. Math.Round
        ' rounds halves to even, so an NBD of 34.5 becomes 34 and 35.5 becomes 36.
        If PNo = "107" Then
            AgeCompo = Val(txtNBD.Text)
            AgeCompo = Math.Round(AgeCompo)
            age = AgeCompo
        End If

        'prepare query
        Dim strQP As String = "select rate from TPrates where planno=" & Val(PNo) & "and term =" & PT & " and premterm =" & PPT & " and age=" & age
        ' The query selects the rate by plan number, term, premium term and age, all concatenated
        ' into the SQL text.
        Dim cmd As OleDbCommand = Nothing
        Dim dbcon As OleDbConnection
        Dim dataR As OleDbDataReader
        dbcon = New OleDbConnection(m.strConnXLDB)
        Try
            If dbcon.State = ConnectionState.Open Then dbcon.Close()
            dbcon.Open()
            cmd = New OleDbCommand(strQP, dbcon)
            dataR = cmd.ExecuteReader()

            ' Only the first matching row is read; any further matches are ignored.
            dataR.Read()

            ' TPrate is reset before reading so that a missing row gives 0 rather than the
            ' previous call's rate; with a rate of 0, the row 0 premiums reduce to the service
            ' deduction term plus any extra.
            TPrate = 0
            If dataR.HasRows Then
                TPrate = dataR("rate")
            End If
        Finally
            ' The Finally block closes and disposes the connection even when the query throws; the
            ' exception still propagates, with the flag and sum assured cells already written.
            dbcon.Close()
            dbcon.Dispose()
            dbcon = Nothing

            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
        End Try

        Dim fr As Integer = 0
        Dim mp As Double = 0
        Dim serv As Double = 0
        ' Service deduction per thousand: none below 55,000, 1 from 55,000 through 100,000
        ' inclusive, and 2 above 100,000.
        If basicsa >= 55000 Then
            If (basicsa >= 55000 And basicsa <= 100000) = False Then
                serv = 2
            Else
                serv = 1
            End If
        Else
            serv = 0
        End If

        ' Each of the five blocks reduces TPrate by mp percent, subtracts serv, scales by basicsa
        ' per thousand, adds the optional extra, then divides by fr and rounds. Example with
        ' TPrate 50 and basicsa 100,000 (serv 1): the yearly block with mp 3 gives (50 - 1.5 - 1)
        ' x 100 = 4750.
        fr = 1
        mp = 3
        Premium = ((TPrate - (TPrate * mp / 100)) - serv) * basicsa / 1000
        If CBageExtraPrm.Checked Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    ' The extra is charged per thousand of sum assured and added before the
                    ' division by fr, so each instalment carries its share; blank or non-numeric
                    ' text adds nothing.
                    Premium = Premium + basicsa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        ' Math.Round here also uses banker's rounding on exact halves.
        Premium = Math.Round(Premium / fr)

        D1.Item(3, 0).Value = Premium

        ' Same example: mp 1.5 gives (50 - 0.75 - 1) x 100 = 4825, which halves to 2412.5 and
        ' rounds to the even 2412.
        fr = 2
        mp = 1.5
        Premium = ((TPrate - (TPrate * mp / 100)) - serv) * basicsa / 1000
        If CBageExtraPrm.Checked Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    Premium = Premium + basicsa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        Premium = Math.Round(Premium / fr)

        D1.Item(4, 0).Value = Premium

        ' With mp 0 the rate is not adjusted: 4900 / 4 = 1225 in the example.
        fr = 4
        mp = 0
        Premium = ((TPrate - (TPrate * mp / 100)) - serv) * basicsa / 1000
        If CBageExtraPrm.Checked Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    Premium = Premium + basicsa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        Premium = Math.Round(Premium / fr)

        D1.Item(5, 0).Value = Premium

        ' Example: 4900 / 12 = 408.33, stored as 408.
        fr = 12
        mp = 0
        Premium = ((TPrate - (TPrate * mp / 100)) - serv) * basicsa / 1000
        If CBageExtraPrm.Checked Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    Premium = Premium + basicsa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        Premium = Math.Round(Premium / fr)

        D1.Item(6, 0).Value = Premium

        fr = 12
        ' A negative mp raises the rate: mp -5 gives (50 + 2.5 - 1) x 100 = 5150, then / 12 =
        ' 429.17, stored as 429.
        mp = -5
        Premium = ((TPrate - (TPrate * mp / 100)) - serv) * basicsa / 1000

        If CBageExtraPrm.Checked Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    Premium = Premium + basicsa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        Premium = Math.Round(Premium / fr)

        D1.Item(7, 0).Value = Premium

        ' Totals are refreshed with row 0 in place, before row 1 is adjusted.
        dototals()


        ' z is reassigned in every branch below before it is used.
        Dim z As Double = D1.Item(2, 1).Value

        ' An unflagged row 1 has its amount and all five premium columns zeroed.
        If D1.Item(0, 1).Value = False Then
            z = 0
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            D1.Item(7, 1).Value = 0

            dototals()
            Exit Sub
        End If

        ' Ages below 18 or above 60 clear row 1's flag as well as its values, undoing the user's
        ' selection.
        If Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 60 Then
            z = 0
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

        ' Row 1 is recalculated only when its flag is True; DBNull is replaced by 0 first so that
        ' Val gets a number.
        If D1.Item(0, 1).Value = True Then
            If IsDBNull(D1.Item(2, 1).Value) Then
                D1.Item(2, 1).Value = 0
            End If
            ' An empty amount defaults to the base sum assured, capped at 5,000,000. The premium
            ' is 1 per thousand split by frequency, so 100,000 gives 100, 50, 25, 8 and 8.
            If Val(D1.Item(2, 1).Value) = 0 Then


                z = Val(txtSA.Text)
                If z > 5000000 Then z = 5000000

                D1.Item(2, 1).Value = z
                D1.Item(3, 1).Value = Math.Round(z * 0.001)
                D1.Item(4, 1).Value = Math.Round(z * 0.001 / 2)
                D1.Item(5, 1).Value = Math.Round(z * 0.001 / 4)
                D1.Item(6, 1).Value = Math.Round(z * 0.001 / 12)
                D1.Item(7, 1).Value = Math.Round(z * 0.001 / 12)

                dototals()
                Exit Sub
            End If
            ' A row 1 amount at or above the base sum assured is cut back to that sum (then
            ' capped).
            If Val(D1.Item(2, 1).Value) >= Val(txtSA.Text) Then
                z = Val(txtSA.Text)
                If z > 5000000 Then z = 5000000
                D1.Item(2, 1).Value = z
                D1.Item(3, 1).Value = Math.Round(z * 0.001)
                D1.Item(4, 1).Value = Math.Round(z * 0.001 / 2)
                D1.Item(5, 1).Value = Math.Round(z * 0.001 / 4)
                D1.Item(6, 1).Value = Math.Round(z * 0.001 / 12)
                D1.Item(7, 1).Value = Math.Round(z * 0.001 / 12)
                dototals()
                Exit Sub
            End If
            ' A smaller positive amount is capped, set to 0 below 25,000, and rounded down to a
            ' multiple of 5,000: 37,200 becomes 35,000, giving 35, 18 (17.5 to even), 9, 3 and 3.
            ' A negative amount matches none of these branches, so row 1 keeps its values and
            ' dototals is not called again.
            If Val(D1.Item(2, 1).Value) > 0 And Val(D1.Item(2, 1).Value) < Val(txtSA.Text) Then
                z = Val(D1.Item(2, 1).Value)
                If z > 5000000 Then z = 5000000
                If z < 25000 Then z = 0
                If z Mod 5000 > 0 Then z = z - (z Mod 5000)
                D1.Item(2, 1).Value = z
                D1.Item(3, 1).Value = Math.Round(z * 0.001)
                D1.Item(4, 1).Value = Math.Round(z * 0.001 / 2)
                D1.Item(5, 1).Value = Math.Round(z * 0.001 / 4)
                D1.Item(6, 1).Value = Math.Round(z * 0.001 / 12)
                D1.Item(7, 1).Value = Math.Round(z * 0.001 / 12)
                dototals()
                Exit Sub
            End If


        End If


    End Sub

    ''' <summary>
    ''' Runs the same steps as FillGrid107, but enables the age lookup only for plan code 108. Both
    ''' methods write the same cells and the shared TPrate field, so whichever runs last determines
    ''' the grid.
    ''' </summary>
    Private Sub FillGrid108()
        D1.Item(2, 1).Value = 0
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False
        D1.Item(0, 0).Value = True

        D1.Item(2, 0).Value = txtSA.Text

        Dim PNo As String = txtPlanCode.Text
        Dim PT As Integer = ComboPolTerm.Text
        Dim PPT As Integer = ComboPPT.Text
        Dim pm As String = ComboMode.Text
        Dim age As Integer = 0
        Dim basicsa As Double = Val(txtSA.Text)
        Dim Premium As Double = 0
        Dim AgeCompo As Double = 0

        ' Any code other than 108 leaves age at 0 in the query below.
        If PNo = "108" Then
            AgeCompo = Val(txtNBD.Text)
            AgeCompo = Math.Round(AgeCompo)
            age = AgeCompo
        End If

        'prepare query
        Dim strQP As String = "select rate from TPrates where planno=" & Val(PNo) & "and term =" & PT & " and premterm =" & PPT & " and age=" & age
        Dim cmd As OleDbCommand = Nothing
        Dim dbcon As OleDbConnection
        Dim dataR As OleDbDataReader
        dbcon = New OleDbConnection(m.strConnXLDB)
        Try
            If dbcon.State = ConnectionState.Open Then dbcon.Close()
            dbcon.Open()
            cmd = New OleDbCommand(strQP, dbcon)
            dataR = cmd.ExecuteReader()

            dataR.Read()

            ' Cleared so that a missing rate row yields 0, not an earlier call's rate.
            TPrate = 0
            If dataR.HasRows Then
                TPrate = dataR("rate")
            End If
        Finally
            dbcon.Close()
            dbcon.Dispose()
            dbcon = Nothing

            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
        End Try

        Dim fr As Integer = 0
        Dim mp As Double = 0
        Dim serv As Double = 0
        ' Same service bands as FillGrid107: 0, 1 or 2 per thousand, split at 55,000 and 100,000.
        If basicsa >= 55000 Then
            If (basicsa >= 55000 And basicsa <= 100000) = False Then
                serv = 2
            Else
                serv = 1
            End If
        Else
            serv = 0
        End If

        fr = 1
        mp = 3
        Premium = ((TPrate - (TPrate * mp / 100)) - serv) * basicsa / 1000
        If CBageExtraPrm.Checked Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    Premium = Premium + basicsa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        Premium = Math.Round(Premium / fr)

        D1.Item(3, 0).Value = Premium

        fr = 2
        mp = 1.5
        Premium = ((TPrate - (TPrate * mp / 100)) - serv) * basicsa / 1000
        If CBageExtraPrm.Checked Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    Premium = Premium + basicsa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        Premium = Math.Round(Premium / fr)

        D1.Item(4, 0).Value = Premium

        fr = 4
        mp = 0
        Premium = ((TPrate - (TPrate * mp / 100)) - serv) * basicsa / 1000
        If CBageExtraPrm.Checked Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    Premium = Premium + basicsa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        Premium = Math.Round(Premium / fr)

        D1.Item(5, 0).Value = Premium

        fr = 12
        mp = 0
        Premium = ((TPrate - (TPrate * mp / 100)) - serv) * basicsa / 1000
        If CBageExtraPrm.Checked Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    Premium = Premium + basicsa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        Premium = Math.Round(Premium / fr)

        D1.Item(6, 0).Value = Premium

        fr = 12
        ' The last monthly column carries the same 5 percent increase as in FillGrid107.
        mp = -5
        Premium = ((TPrate - (TPrate * mp / 100)) - serv) * basicsa / 1000

        If CBageExtraPrm.Checked Then
            If txtAgeExtraRate.Text <> "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    Premium = Premium + basicsa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        Premium = Math.Round(Premium / fr)

        D1.Item(7, 0).Value = Premium

        dototals()


        Dim z As Double = D1.Item(2, 1).Value

        If D1.Item(0, 1).Value = False Then
            z = 0
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            D1.Item(7, 1).Value = 0

            dototals()
            Exit Sub
        End If

        ' Same 18 to 60 age gate; failing it also clears the row 1 flag.
        If Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 60 Then
            z = 0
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
            If IsDBNull(D1.Item(2, 1).Value) Then
                D1.Item(2, 1).Value = 0
            End If
            ' An empty amount falls back to the base sum assured, capped at 5,000,000.
            If Val(D1.Item(2, 1).Value) = 0 Then


                z = Val(txtSA.Text)
                If z > 5000000 Then z = 5000000

                D1.Item(2, 1).Value = z
                D1.Item(3, 1).Value = Math.Round(z * 0.001)
                D1.Item(4, 1).Value = Math.Round(z * 0.001 / 2)
                D1.Item(5, 1).Value = Math.Round(z * 0.001 / 4)
                D1.Item(6, 1).Value = Math.Round(z * 0.001 / 12)
                D1.Item(7, 1).Value = Math.Round(z * 0.001 / 12)

                dototals()
                Exit Sub
            End If
            If Val(D1.Item(2, 1).Value) >= Val(txtSA.Text) Then
                z = Val(txtSA.Text)
                If z > 5000000 Then z = 5000000
                D1.Item(2, 1).Value = z
                D1.Item(3, 1).Value = Math.Round(z * 0.001)
                D1.Item(4, 1).Value = Math.Round(z * 0.001 / 2)
                D1.Item(5, 1).Value = Math.Round(z * 0.001 / 4)
                D1.Item(6, 1).Value = Math.Round(z * 0.001 / 12)
                D1.Item(7, 1).Value = Math.Round(z * 0.001 / 12)
                dototals()
                Exit Sub
            End If
            ' Same cap, 25,000 minimum and round-down to a multiple of 5,000; negative amounts
            ' fall through without a totals refresh.
            If Val(D1.Item(2, 1).Value) > 0 And Val(D1.Item(2, 1).Value) < Val(txtSA.Text) Then
                z = Val(D1.Item(2, 1).Value)
                If z > 5000000 Then z = 5000000
                If z < 25000 Then z = 0
                If z Mod 5000 > 0 Then z = z - (z Mod 5000)
                D1.Item(2, 1).Value = z
                D1.Item(3, 1).Value = Math.Round(z * 0.001)
                D1.Item(4, 1).Value = Math.Round(z * 0.001 / 2)
                D1.Item(5, 1).Value = Math.Round(z * 0.001 / 4)
                D1.Item(6, 1).Value = Math.Round(z * 0.001 / 12)
                D1.Item(7, 1).Value = Math.Round(z * 0.001 / 12)
                dototals()
                Exit Sub
            End If


        End If


    End Sub
End Class
