' Works out premiums for plan 162 and writes them into the grid D1, taking its inputs from the
' form's text boxes and combos. Rate tables are read over OleDb using m.strConnXLDB, and the
' results go into the fields TPrate and DABrate. Rows 0 to 3 each get a sum-assured cell in column
' 2 and premium cells in columns 3 to 8, and each row is rebuilt only while its column-0 checkbox
' stays set. The steps run in a fixed order: base row, row 1, term rider, CIR, then row 4 is
' cleared. Each row update ends with a call to dototals().
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every branch writes a full row of cells, either computed or zeroed, so cells left over from
    ''' an earlier run are overwritten. The exception is a rider whose term falls outside the
    ''' allowed ranges, which keeps its old values.
    ''' </summary>
    Private Sub FillGrid162()
        ' Row 1's sum assured is reset before anything else, so the test further down always finds
        ' zero there and copies the base sum assured into it.
        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        ' Column 2 of row 0 holds the base sum assured exactly as typed.
        D1.Item(2, 0).Value = txtSA.Text
        Dim Plancode As String
        Dim Term, PPT As Integer
        Dim SA As Double
        Plancode = txtPlanCode.Text
        ' These assignments read the combo text with Val, so empty or non-numeric text gives 0
        ' here.
        Term = Val(ComboPolTerm.Text)
        PPT = Val(ComboPPT.Text)
        Dim Mode As String = ComboMode.Text
        Dim Age As Integer = 0
        SA = Val(txtSA.Text)
        Dim Premium As Double = 0
        If Plancode = "162" Then
            ' The age comes from txtNBD, rounded with Math.Round, which rounds halves to even
            ' (30.5 gives 30, 31.5 gives 32). For any plan code other than "162" the age stays 0
            ' in the rate lookup.
            Age = Math.Round(Val(txtNBD.Text))
        End If
        ' Every value in the query passes through Val or is an Integer, so only numbers are placed
        ' into the SQL text.
        Dim SQL As String = "select rate from TPrates where planno=" & Val(Plancode) & "and " & _
                  "term =" & Term & " and premterm =" & PPT & " and age=" & Age
        Dim cn As New OleDb.OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As New OleDb.OleDbCommand(SQL, cn)
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader
        dr.Read()
        TPrate = 0
        ' When no rate row matches, TPrate stays 0 and every base premium below comes out as 0.
        If dr.HasRows Then TPrate = dr.Item("rate")
        cn.Close()
        cn.Dispose()
        cn = Nothing
        cmd.Dispose()
        cmd = Nothing
        Dim f As Integer = 0
        Dim e, EEM As Double

        EEM = 0
        e = 0
        If Plancode = "162" Then
            ' Mode letter Y gives EEM 2, H gives 1 and anything else gives 0. This EEM is used
            ' only in the first premium formula below, because both later branches set EEM again.
            If Mid(ComboMode.Text, 1, 1) <> "Y" Then
                If Mid(ComboMode.Text, 1, 1) = "H" Then
                    EEM = 1
                Else
                    EEM = 0
                End If
            Else
                EEM = 2
            End If
        End If

        ' Both branches give the same result, because SA is Val(txtSA.Text): a rebate e of 2 per
        ' thousand applies when the sum assured is 5,000,000 or more.
        If Not (Mid(ComboMode.Text, 1, 1) = "S" Or PPT = 1) Then
            e = If(SA >= 5000000, 2, 0)
        Else
            e = If(Val(txtSA.Text) < 5000000, 0, 2)
        End If

        ' EEM is a percentage taken off the rate and e is a flat amount per thousand taken off as
        ' well; the result is then scaled by SA/1000.
        Premium = ((TPrate - (TPrate * EEM / 100)) - e) * SA / 1000
        Premium = Math.Round((Premium) / (f))

        ' For modes not starting with S, the rebate is reset to 0.5 per thousand for large sums,
        ' and each instalment column gets its own fixed EEM and divisor.
        If Mid(ComboMode.Text, 1, 1) <> "S" Then
            e = If(SA >= 5000000, 0.5, 0)

            ' Example with TPrate 50 and SA 1,000,000 (so e is 0): column 3 gives 49 × 1000 =
            ' 49000; column 4 gives 49.5 × 1000 / 2 = 24750; column 5 gives 50000 / 4 = 12500;
            ' column 6 gives 50000 / 12 = 4166.67, rounded to 4167.
            f = 1 : EEM = 2 : Premium = (((TPrate - (TPrate * EEM / 100)) - e) * SA / 1000) : Premium = Math.Round(Premium / (f)) : D1.Item(3, 0).Value = Premium
            f = 2 : EEM = 1 : Premium = (((TPrate - (TPrate * EEM / 100)) - e) * SA / 1000) : Premium = Math.Round(Premium / (f)) : D1.Item(4, 0).Value = Premium
            f = 4 : EEM = 0 : Premium = (((TPrate - (TPrate * EEM / 100)) - e) * SA / 1000) : Premium = Math.Round(Premium / (f)) : D1.Item(5, 0).Value = Premium
            f = 12 : EEM = 0 : Premium = (((TPrate - (TPrate * EEM / 100)) - e) * SA / 1000) : Premium = Math.Round(Premium / (f)) : D1.Item(6, 0).Value = Premium
            D1.Item(7, 0).Value = "0"
            D1.Item(8, 0).Value = "0"
            dototals()
        Else
            ' Mode S puts a single amount in column 8 with no EEM discount. It keeps the 2-or-0
            ' rebate worked out earlier and zeroes columns 3 to 6.
            EEM = 0
            Premium = (((TPrate - (TPrate * EEM / 100)) - e) * SA / 1000) : Premium = Math.Round(Premium / (1)) : D1.Item(8, 0).Value = Premium
            D1.Item(3, 0).Value = "0" : D1.Item(4, 0).Value = "0" : D1.Item(5, 0).Value = "0" : D1.Item(6, 0).Value = "0"
            dototals()
        End If
        Dim bwa As Double = 0
        'bonus wave 0ff on base annual premium
        If Val(D1.Item(2, 1).Value) <= 0.0 Then D1.Item(2, 1).Value = D1.Item(2, 0).Value : bwa = Val(D1.Item(2, 1).Value) Else bwa = D1.Item(2, 1).Value
        ' The sum used for row 1 is capped at 5,000,000.
        If bwa > 5000000 Then bwa = 5000000
        Dim term162 As String
        ' DABrate is looked up by policy term and premium-paying term. If no row matches it stays
        ' 0.
        term162 = "select rate from dabrates162 where term=" & Val(ComboPolTerm.Text) & "and ppt =" & Val(ComboPPT.Text)
        Dim cn1 As New OleDb.OleDbConnection(m.strConnXLDB)
        If cn1.State = ConnectionState.Open Then cn1.Close()
        cn1.Open()
        Dim cmd1 As New OleDb.OleDbCommand(term162, cn1)
        Dim dr1 As OleDb.OleDbDataReader = cmd1.ExecuteReader
        dr1.Read()
        DABrate = 0
        If dr1.HasRows Then
            DABrate = dr1.Item("rate")
        End If
        cn1.Close()
        cn1.Dispose()
        cn1 = Nothing
        cmd1.Dispose()
        cmd1 = Nothing

        If (D1.Item(0, 1).Value <> False) Then
            ' With more than one premium payment, row 1 spreads bwa × DABrate / 1000 over columns
            ' 3 to 6 by dividing by 1, 2, 4 and 12. For example, bwa 1,000,000 at rate 3 gives
            ' 3000, 1500, 750 and 250.
            If Val(ComboPPT.Text) > 1 Then
                D1.Item(2, 1).Value = bwa
                D1.Item(3, 1).Value = Math.Round((bwa * DABrate) / 1000)
                D1.Item(4, 1).Value = Math.Round((bwa * DABrate) / 2000)
                D1.Item(5, 1).Value = Math.Round((bwa * DABrate) / 4000)
                D1.Item(6, 1).Value = Math.Round((bwa * DABrate) / 12000)
                D1.Item(7, 1).Value = "0"
            End If
            ' A second lookup always fetches the rate for ppt 1 and overwrites DABrate. That value
            ' feeds column 8 only when the premium-paying term is exactly 1.
            term162 = "select rate from dabrates162 where term=" & Val(ComboPolTerm.Text) & "and ppt = 1"
            Dim cn12 As New OleDb.OleDbConnection(m.strConnXLDB)
            If cn12.State = ConnectionState.Open Then cn12.Close()
            cn12.Open()
            Dim cmd12 As New OleDb.OleDbCommand(term162, cn12)
            Dim dr12 As OleDb.OleDbDataReader = cmd12.ExecuteReader
            dr12.Read()
            DABrate = 0
            If dr12.HasRows Then
                DABrate = dr12.Item("rate")
            End If
            cn12.Close()
            cn12.Dispose()
            cn12 = Nothing
            cmd12.Dispose()
            cmd12 = Nothing
            If Val(ComboPPT.Text) = 1 Then
                D1.Item(2, 1).Value = bwa
                D1.Item(8, 1).Value = Math.Round((bwa * DABrate) / 1000)
            End If
            dototals()
        Else
            bwa = 0
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            D1.Item(7, 1).Value = "0"
            D1.Item(8, 1).Value = "0"
            dototals()
        End If
        Dim TRSA As Double = 0
        'Term rider
        If (D1.Item(0, 2).Value <> False) Then
            TRSA = 0
            ' Entry age plus term must not exceed 60; otherwise the else branch unticks the rider
            ' and zeroes its cells.
            If Val(txtNBD.Text) + Val(ComboPolTerm.Text) <= 60 Then
                ' An empty or zero rider sum defaults to the base sum assured.
                If Val(D1.Item(2, 2).Value) <= 0.0 Then D1.Item(2, 2).Value = D1.Item(2, 0).Value : TRSA = Val(txtSA.Text) Else TRSA = Val(D1.Item(2, 2).Value)
                Call caltermriderRate162()
                ' The checkbox is read again after caltermriderRate162, so if it was cleared
                ' during that call the row is zeroed instead.
                If (D1.Item(0, 2).Value = False) Then
                    TRSA = 0
                    D1.Item(2, 2).Value = 0
                    D1.Item(3, 2).Value = 0
                    D1.Item(4, 2).Value = 0
                    D1.Item(5, 2).Value = 0
                    D1.Item(6, 2).Value = 0
                    D1.Item(7, 2).Value = 0
                    dototals()
                Else
                    ' The rider is open only to entry ages 18 to 50.
                    If Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Then
                        TRSA = 0
                        D1.Item(2, 2).Value = 0
                        D1.Item(3, 2).Value = 0
                        D1.Item(4, 2).Value = 0
                        D1.Item(5, 2).Value = 0
                        D1.Item(6, 2).Value = 0
                        D1.Item(7, 2).Value = 0
                        dototals()
                    Else
                        ' Mode S with a term of 5 to 35 prices a single amount in column 8. Other
                        ' modes need a term of 10 to 35. Terms outside these ranges leave the
                        ' row's cells unchanged.
                        If (Mid(ComboMode.Text, 1, 1) = "S" And Val(ComboPolTerm.Text) >= 5 And Val(ComboPolTerm.Text) <= 35) Then
                            If D1.Item(0, 2).Value = True Then
                                If IsDBNull(D1.Item(2, 2).Value) Then D1.Item(2, 2).Value = 0
                                ' Three cases decide the rider sum. A blank or zero entry takes
                                ' the base sum, an entry at or above the base is brought down to
                                ' the base, and a smaller positive entry is kept.
                                If Val(D1.Item(2, 2).Value) = 0.0 Then
                                    TRSA = Val(txtSA.Text)
                                    If TRSA > 2500000 Then TRSA = 2500000
                                    ' The rider sum is capped at 2,500,000 and cut down to a whole
                                    ' multiple of 25,000, so 1,234,567 becomes 1,225,000.
                                    TRSA = TRSA - (TRSA Mod 25000)
                                    D1.Item(2, 2).Value = TRSA
                                    D1.Item(8, 2).Value = Math.Round((TRSA * TRiderRate) / 1000)
                                ElseIf Val(D1.Item(2, 2).Value) >= Val(txtSA.Text) Then
                                    TRSA = Val(txtSA.Text)
                                    If TRSA > 2500000 Then TRSA = 2500000
                                    TRSA = TRSA - (TRSA Mod 25000)
                                    D1.Item(2, 2).Value = TRSA
                                    D1.Item(8, 2).Value = Math.Round((TRSA * TRiderRate) / 1000)
                                ElseIf Val(D1.Item(2, 2).Value) > 0 And Val(D1.Item(2, 2).Value) < Val(txtSA.Text) Then
                                    TRSA = (Val(D1.Item(2, 2).Value))
                                    If TRSA > 2500000 Then TRSA = 2500000
                                    ' Rider sums below 100,000 become 0, which makes the premium
                                    ' 0.
                                    If TRSA < 100000 Then TRSA = 0
                                    TRSA = TRSA - (TRSA Mod 25000)
                                    D1.Item(2, 2).Value = TRSA
                                    D1.Item(8, 2).Value = Math.Round((TRSA * TRiderRate) / 1000)
                                End If
                            End If
                        ElseIf (D1.Item(0, 2).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35) Then
                            If IsDBNull(D1.Item(2, 2).Value) Then D1.Item(2, 2).Value = 0
                            If Val(D1.Item(2, 2).Value) = 0.0 Then
                                TRSA = Val(txtSA.Text)
                                If TRSA > 2500000 Then TRSA = 2500000
                                TRSA = TRSA - (TRSA Mod 25000)
                                D1.Item(2, 2).Value = TRSA
                                ' Columns 3 to 6 hold TRSA × TRiderRate / 1000 divided by 1, 2, 4
                                ' and 12, and column 7 is set to 0.
                                D1.Item(3, 2).Value = Math.Round((TRSA * TRiderRate) / 1000)
                                D1.Item(4, 2).Value = Math.Round((TRSA * TRiderRate) / 2000)
                                D1.Item(5, 2).Value = Math.Round((TRSA * TRiderRate) / 4000)
                                D1.Item(6, 2).Value = Math.Round((TRSA * TRiderRate) / 12000)
                                D1.Item(7, 2).Value = 0
                                dototals()

                            ElseIf Val(D1.Item(2, 2).Value) >= Val(txtSA.Text) Then
                                TRSA = Val(txtSA.Text)
                                If TRSA > 2500000 Then TRSA = 2500000
                                TRSA = TRSA - (TRSA Mod 25000)
                                D1.Item(2, 2).Value = TRSA
                                D1.Item(3, 2).Value = Math.Round((TRSA * TRiderRate) / 1000)
                                D1.Item(4, 2).Value = Math.Round((TRSA * TRiderRate) / 2000)
                                D1.Item(5, 2).Value = Math.Round((TRSA * TRiderRate) / 4000)
                                D1.Item(6, 2).Value = Math.Round((TRSA * TRiderRate) / 12000)
                                D1.Item(7, 2).Value = 0
                                dototals()
                            ElseIf Val(D1.Item(2, 2).Value) > 0 And Val(D1.Item(2, 2).Value) < Val(txtSA.Text) Then
                                TRSA = (Val(D1.Item(2, 2).Value))
                                If TRSA > 2500000 Then TRSA = 2500000
                                If TRSA < 100000 Then TRSA = 0
                                TRSA = TRSA - (TRSA Mod 25000)
                                D1.Item(2, 2).Value = TRSA
                                D1.Item(3, 2).Value = Math.Round((TRSA * TRiderRate) / 1000)
                                D1.Item(4, 2).Value = Math.Round((TRSA * TRiderRate) / 2000)
                                D1.Item(5, 2).Value = Math.Round((TRSA * TRiderRate) / 4000)
                                D1.Item(6, 2).Value = Math.Round((TRSA * TRiderRate) / 12000)
                                D1.Item(7, 2).Value = 0
                                dototals()

                            End If
                        End If
                    End If

                End If
            Else
                D1.Item(0, 2).Value = False
                TRSA = 0
                D1.Item(2, 2).Value = 0
                D1.Item(3, 2).Value = 0
                D1.Item(4, 2).Value = 0
                D1.Item(5, 2).Value = 0
                D1.Item(6, 2).Value = 0
                D1.Item(7, 2).Value = 0
                dototals()
            End If
        Else
            TRSA = 0
            D1.Item(2, 2).Value = 0
            D1.Item(3, 2).Value = 0
            D1.Item(4, 2).Value = 0
            D1.Item(5, 2).Value = 0
            D1.Item(6, 2).Value = 0
            D1.Item(7, 2).Value = 0
            D1.Item(8, 2).Value = 0
            dototals()
        End If
        Dim cirSA As Double = 0
        'CIR
        If (D1.Item(0, 3).Value = False) Then
            cirSA = 0
            D1.Item(2, 3).Value = 0
            D1.Item(3, 3).Value = 0
            D1.Item(4, 3).Value = 0
            D1.Item(5, 3).Value = 0
            D1.Item(6, 3).Value = 0
            D1.Item(7, 3).Value = 0
            D1.Item(8, 3).Value = 0
            dototals()
        Else
            If Val(ComboPolTerm.Text) + Val(txtNBD.Text) <= 60 Then
                ' Unlike the term rider, calcirRate162 runs before the default sum is filled in.
                ' The checkbox is read again right after, in case it was cleared.
                Call calcirRate162()
                If Val(D1.Item(2, 3).Value) <= 0.0 Then D1.Item(2, 3).Value = D1.Item(2, 0).Value : cirSA = Val(txtSA.Text) Else cirSA = Val(D1.Item(2, 3).Value)
                If (D1.Item(0, 3).Value = False) Then
                    cirSA = 0
                    D1.Item(2, 3).Value = 0
                    D1.Item(3, 3).Value = 0
                    D1.Item(4, 3).Value = 0
                    D1.Item(5, 3).Value = 0
                    D1.Item(6, 3).Value = 0
                    D1.Item(7, 3).Value = 0
                    dototals()
                Else
                    ' The age limits are checked again here, along with the age-plus-term limit of
                    ' 60.
                    If Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Or Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60 Then
                        cirSA = 0
                        D1.Item(2, 3).Value = 0
                        D1.Item(3, 3).Value = 0
                        D1.Item(4, 3).Value = 0
                        D1.Item(5, 3).Value = 0
                        D1.Item(6, 3).Value = 0
                        D1.Item(7, 3).Value = 0
                        dototals()
                    Else

                        If (Mid(ComboMode.Text, 1, 1) = "S" And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35) Then
                            If D1.Item(0, 3).Value = True Then
                                If IsDBNull(D1.Item(2, 3).Value) Then D1.Item(2, 3).Value = 0
                                If Val(D1.Item(2, 3).Value) = 0.0 Then
                                    cirSA = Val(txtSA.Text)
                                    ' The CIR sum is capped at 500,000 and cut down to a multiple
                                    ' of 10,000, so 730,000 becomes 500,000.
                                    If cirSA > 500000 Then cirSA = 500000
                                    cirSA = cirSA - (cirSA Mod 10000)
                                    D1.Item(2, 3).Value = cirSA
                                    ' For the single-premium case, sums from 100,000 to 199,999
                                    ' lower the rate by 0.25 and sums of 200,000 or more lower it
                                    ' by 0.5. The shared cirRATE field itself is reduced before it
                                    ' is used.
                                    If cirSA > 99999 And cirSA < 200000 Then
                                        e = 0.25
                                    ElseIf cirSA > 199999 Then
                                        e = 0.5
                                    End If
                                    cirRATE = cirRATE - e
                                    D1.Item(8, 3).Value = Math.Round((cirSA * cirRATE) / 1000)

                                ElseIf Val(D1.Item(2, 3).Value) >= Val(txtSA.Text) Then
                                    cirSA = Val(txtSA.Text)
                                    If cirSA > 500000 Then cirSA = 500000
                                    cirSA = cirSA - (cirSA Mod 10000)
                                    D1.Item(2, 3).Value = cirSA
                                    If cirSA > 99999 And cirSA < 200000 Then
                                        e = 0.25
                                    ElseIf cirSA > 199999 Then
                                        e = 0.5
                                    End If
                                    cirRATE = cirRATE - e
                                    D1.Item(8, 3).Value = Math.Round((cirSA * cirRATE) / 1000)

                                ElseIf Val(D1.Item(2, 3).Value) > 0 And Val(D1.Item(2, 3).Value) < Val(txtSA.Text) Then
                                    cirSA = (Val(D1.Item(2, 3).Value))
                                    If cirSA > 500000 Then cirSA = 500000
                                    If cirSA < 100000 Then cirSA = 0
                                    cirSA = cirSA - (cirSA Mod 10000)
                                    D1.Item(2, 3).Value = cirSA
                                    If cirSA > 99999 And cirSA < 200000 Then
                                        e = 0.25
                                    ElseIf cirSA > 199999 Then
                                        e = 0.5
                                    End If
                                    cirRATE = cirRATE - e
                                    D1.Item(8, 3).Value = Math.Round((cirSA * cirRATE) / 1000)

                                End If
                            End If
                        ElseIf (D1.Item(0, 3).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35) Then
                            If IsDBNull(D1.Item(2, 3).Value) Then D1.Item(2, 3).Value = 0
                            ' An empty cell is also treated as "no sum entered", and the base sum
                            ' assured is taken instead.
                            If D1.Item(2, 3).Value.ToString = "" Or Val(D1.Item(2, 3).Value) = 0.0 Then
                                cirSA = Val(txtSA.Text)
                                If cirSA > 500000 Then cirSA = 500000
                                If cirSA Mod 10000 > 0 Then cirSA = cirSA - (cirSA Mod 10000)
                                D1.Item(2, 3).Value = cirSA
                                ' Column 3 takes 2% off cirRATE and column 4 takes 1% off, while
                                ' columns 5 and 6 use the full rate. For example, cirSA 500,000 at
                                ' rate 4 gives 1960, 990, 500 and 167.
                                D1.Item(3, 3).Value = Math.Round((cirSA * (cirRATE - ((cirRATE * 2) / 100))) / 1000)
                                D1.Item(4, 3).Value = Math.Round((cirSA * (cirRATE - ((cirRATE * 1) / 100))) / 2000)
                                D1.Item(5, 3).Value = Math.Round((cirSA * cirRATE) / 4000)
                                D1.Item(6, 3).Value = Math.Round((cirSA * cirRATE) / 12000)
                                D1.Item(7, 3).Value = 0
                                dototals()
                            ElseIf Val(D1.Item(2, 3).Value) >= Val(txtSA.Text) Then
                                cirSA = Val(txtSA.Text)
                                If cirSA > 500000 Then cirSA = 500000
                                If cirSA Mod 10000 > 0 Then cirSA = cirSA - (cirSA Mod 10000)
                                D1.Item(2, 3).Value = cirSA
                                D1.Item(3, 3).Value = Math.Round((cirSA * (cirRATE - ((cirRATE * 2) / 100))) / 1000)
                                D1.Item(4, 3).Value = Math.Round((cirSA * (cirRATE - ((cirRATE * 1) / 100))) / 2000)
                                D1.Item(5, 3).Value = Math.Round((cirSA * cirRATE) / 4000)
                                D1.Item(6, 3).Value = Math.Round((cirSA * cirRATE) / 12000)
                                D1.Item(7, 3).Value = 0
                                dototals()
                            ElseIf Val(D1.Item(2, 3).Value) > 0 And Val(D1.Item(2, 3).Value) < Val(txtSA.Text) Then
                                cirSA = (Val(D1.Item(2, 3).Value))
                                If cirSA > 500000 Then cirSA = 500000
                                If cirSA Mod 10000 > 0 Then cirSA = cirSA - (cirSA Mod 10000)
                                ' In this branch an entered CIR sum below 50,000 becomes 0; the
                                ' single-premium branch uses a floor of 100,000.
                                If cirSA < 50000 Then cirSA = 0
                                D1.Item(2, 3).Value = cirSA
                                D1.Item(3, 3).Value = Math.Round((cirSA * (cirRATE - ((cirRATE * 2) / 100))) / 1000)
                                D1.Item(4, 3).Value = Math.Round((cirSA * (cirRATE - ((cirRATE * 1) / 100))) / 2000)
                                D1.Item(5, 3).Value = Math.Round((cirSA * cirRATE) / 4000)
                                D1.Item(6, 3).Value = Math.Round((cirSA * cirRATE) / 12000)
                                D1.Item(7, 3).Value = 0
                                dototals()
                            End If
                        End If

                    End If

                End If
            Else
                ' A term that takes entry age past 60 unticks CIR and zeroes its row.
                D1.Item(0, 3).Value = False
                cirSA = 0
                D1.Item(2, 3).Value = 0
                D1.Item(3, 3).Value = 0
                D1.Item(4, 3).Value = 0
                D1.Item(5, 3).Value = 0
                D1.Item(6, 3).Value = 0
                D1.Item(7, 3).Value = 0
                dototals()
            End If
        End If
        ' Row 4 is always unticked and zeroed for this plan, whatever it held before.
        D1.Item(0, 4).Value = False
        D1.Item(2, 4).Value = 0
        D1.Item(3, 4).Value = 0
        D1.Item(4, 4).Value = 0
        D1.Item(5, 4).Value = 0
        D1.Item(6, 4).Value = 0
        D1.Item(7, 4).Value = 0
        D1.Item(8, 4).Value = 0
        dototals()
    End Sub
End Class
