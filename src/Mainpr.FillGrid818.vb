' Builds a premium schedule in D1 from the quote form, where the entries sharing second index 0
' (called row 0 below) hold the base plan and rows 1 to 4 hold four further rows, each with a tick
' in column 0, an amount in column 2, instalment premiums in columns 3 to 7 and a single premium
' in column 8. The base premium comes from a table rate looked up by plan code, policy term,
' paying term and the txtNBD value. Each later row is then either unticked and zeroed, or sized
' against the sum assured and priced. Rates for rows 2, 3 and 4 are read from the fields
' TRiderRate, cirRATE and PWBRate right after calTermRiderRate, calcirRate and calPWBRate are
' called, and dototals is called after most groups of writes. Order matters: row 4 is priced from
' columns 3 to 7 of rows 0 to 2, so it is filled last.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs top to bottom with no early exit, so for each cell the last write wins. Plan codes are
    ''' mostly compared as exact strings, so both the short and the zero-padded spellings are
    ''' listed; only Val(PlanCode) compares numerically.
    ''' </summary>
    Private Sub FillGrid818()

        ' Row 0 is ticked on every call, and its amount column copies the sum-assured text as
        ' typed, before any numeric parsing.
        D1(0, 0).Value = True
        D1(2, 0).Value = txtSA.Text

        Dim PlanCode As String
        Dim Pterm As Integer
        Dim Ppt As Integer
        Dim modee As String

        PlanCode = txtPlanCode.Text
        ' CInt throws if either combo holds non-numeric text, whereas the Val calls used elsewhere
        ' return 0 for it, so the term and paying term must be filled before this runs.
        Pterm = CInt(ComboPolTerm.Text)
        Ppt = CInt(ComboPPT.Text)

        modee = ComboMode.Text

        Dim NBDate As Integer = 0

        ' Val reads the leading number of the text, so a blank sum assured gives 0 and every
        ' premium computed from it below becomes 0.
        Dim SA As Double = Val(txtSA.Text)


        ' Math.Round uses banker's rounding by default, so 30.5 becomes 30 and 31.5 becomes 32
        ' before the value is passed to the rate lookup; a blank or non-numeric txtNBD gives 0.
        NBDate = Math.Round(Val(txtNBD.Text))
        ' TPrate is a field, not a local, so the looked-up rate stays set after this method
        ' returns; below it is used as a rate per 1000 of sum assured.
        TPrate = TPrates.TPRateTables.TPratesNew(PlanCode, Pterm, Ppt, NBDate)

        Dim factor As Integer = 0


        Dim x As Double = 0.0
        Dim rate As Double = 0.0
        Dim Ccrate As Double = 0.0

        ' Ccrate is a flat deduction from the per-1000 rate for large sums: 5 when the mode starts
        ' with S and 2 otherwise, for SA of 300000 or more. SA of 295000 or less sets 0, and
        ' anything strictly between 295000 and 300000 keeps the initial 0 as well.
        If (Mid(modee, 1, 1) = "S") Then
            If SA <= 295000 Then

                Ccrate = 0.0

            End If


            If SA >= 300000 Then

                Ccrate = 5.0

            End If




        Else
            If SA <= 295000 Then

                Ccrate = 0.0

            End If


            If SA >= 300000 Then

                Ccrate = 2.0

            End If
        End If

        ' Non-single modes: each of columns 3 to 7 recomputes the annual premium from TPrate with
        ' its own percentage adjustment, adds any age extra, then divides by the number of
        ' instalments. Example with TPrate 50, SA 500000 and no age extra (Ccrate 2): column 3
        ' gives (50 - 1 - 2) x 500 = 23500, column 4 (50 - 0.5 - 2) x 500 / 2 = 11875, column 5 48
        ' x 500 / 4 = 6000, column 6 24000 / 12 = 2000, and column 7 (50 + 2.5 - 2) x 500 / 12 =
        ' 2104.17, rounded to 2104.
        If Not Mid(ComboMode.Text, 1, 1) = "S" Then



            factor = 1 'Yearly
            rate = 2.0
            ' The percentage adjustment applies to TPrate only; Ccrate is subtracted afterwards at
            ' full value, so it is never scaled by the rate.
            x = TPrate - TPrate * rate / 100 - Ccrate
            x = (x * SA / 1000)
            ' The age extra is added only when the box is ticked and the rate text is non-empty
            ' and numeric. It is a per-1000 amount on SA added to the annual figure before the
            ' division, so it is split across instalments but gets no discount or loading. For
            ' example a rate of 2 on SA 500000 adds 1000 a year, or 500 per half-year.
            If CBageExtraPrm.Checked = True Then
                If Not txtAgeExtraRate.Text = "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        x = x + ((SA * Val(txtAgeExtraRate.Text)) / 1000)

                    End If
                End If
            End If
            ' Because the division comes after the extra is added, each instalment is (adjusted
            ' rate x SA / 1000 + extra) / factor, rounded once.
            x = x / factor
            ' Banker's rounding applies to each instalment, so a value of exactly x.5 rounds to
            ' the nearest even whole number.
            x = Math.Round(x)
            D1(3, 0).Value = x


            ' Half-yearly uses a 1 percent reduction instead of the 2 percent used for column 3.
            factor = 2 'Half yearly
            rate = 1.0
            x = TPrate - TPrate * rate / 100 - Ccrate
            x = (x * SA / 1000)
            If CBageExtraPrm.Checked = True Then
                If Not txtAgeExtraRate.Text = "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        x = x + ((SA * Val(txtAgeExtraRate.Text)) / 1000)

                    End If
                End If
            End If
            x = x / factor
            x = Math.Round(x)
            D1(4, 0).Value = x
            '**********************************************

            factor = 4 'quarterly
            ' Quarterly and the first monthly column use the plain table rate with no adjustment.
            rate = 0.0
            x = TPrate - TPrate * rate / 100 - Ccrate
            x = (x * SA / 1000)
            If CBageExtraPrm.Checked = True Then
                If Not txtAgeExtraRate.Text = "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        x = x + ((SA * Val(txtAgeExtraRate.Text)) / 1000)

                    End If
                End If
            End If
            x = x / factor
            x = Math.Round(x)
            D1(5, 0).Value = x

            '************************************
            factor = 12 'monthly
            rate = 0.0
            x = TPrate - TPrate * rate / 100 - Ccrate
            x = (x * SA / 1000)

            If CBageExtraPrm.Checked = True Then
                If Not txtAgeExtraRate.Text = "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        x = x + ((SA * Val(txtAgeExtraRate.Text)) / 1000)

                    End If
                End If
            End If

            x = x / factor
            x = Math.Round(x)
            D1(6, 0).Value = x

            '************************************
            factor = 12 'monthly
            ' A negative rate turns the reduction into a 5 percent loading: TPrate - TPrate x (-5)
            ' / 100 equals 1.05 x TPrate, still split over 12 instalments.
            rate = -5.0
            x = TPrate - TPrate * rate / 100 - Ccrate
            x = (x * SA / 1000)

            If CBageExtraPrm.Checked = True Then
                If Not txtAgeExtraRate.Text = "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        x = x + ((SA * Val(txtAgeExtraRate.Text)) / 1000)

                    End If
                End If
            End If
            x = x / factor
            x = Math.Round(x)
            D1(7, 0).Value = x


            ' Column 8 holds the single premium, so it is zeroed for regular modes.
            D1(8, 0).Value = 0
            ' dototals runs once row 0 is written and is called again after each later row
            ' changes.
            dototals()
        Else
            'Single

            If (Mid(modee, 1, 1) = "S") Then
                ' Single mode: Ccrate is recalculated with the same thresholds as above, giving 5
                ' for SA of 300000 or more and 0 otherwise.
                If SA <= 295000 Then

                    Ccrate = 0.0

                End If


                If SA >= 300000 Then

                    Ccrate = 5.0

                End If
            Else
                If SA <= 295000 Then

                    Ccrate = 0.0

                End If


                If SA >= 300000 Then

                    Ccrate = 2.0

                End If
            End If

            factor = 0 'single
            rate = 0.0
            ' The single premium is (TPrate - Ccrate) x SA / 1000, with no modal adjustment and no
            ' age extra; the divisions by 1 and the second rounding leave the value unchanged.
            ' Example: TPrate 600, SA 300000 and Ccrate 5 give 595 x 300 = 178500 in column 8,
            ' with columns 3 to 7 zeroed.
            x = TPrate - TPrate * rate / 100 - Ccrate
            x = (x * SA / 1000 / 1)
            x = Math.Round(x)
            x = x / 1
            x = Math.Round(x)
            D1(3, 0).Value = 0
            D1(4, 0).Value = 0
            D1(5, 0).Value = 0
            D1(6, 0).Value = 0
            D1(7, 0).Value = 0
            D1(8, 0).Value = x

            dototals()
        End If


        ' Row 1's amount is cleared on every call before it is read, so rBasicFree starts at 0 and
        ' the amount is rebuilt from the sum assured below.
        D1(2, 1).Value = 0

        ' Plan 48 in single mode has row 1 unticked here, which sends it to the zeroing branch
        ' below.
        If txtPlanCode.Text = "48" Or txtPlanCode.Text = "048" Then

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                D1(0, 1).Value = False
            End If
        End If


        Dim rBasicFree As Double = D1(2, 1).Value

        ' Row 1 is also unticked when either txtNBD or txtLBD is below 18; Val of blank text is 0,
        ' so an empty box counts as below 18.
        If Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) < 18 Then

            D1(0, 1).Value = False
        End If
        ' Plans other than 91 go through the full row 1 to row 4 logic; plan 91 takes the Else at
        ' the end, which sets row 1 and unticks rows 2 to 4.
        If txtPlanCode.Text <> "91" And txtPlanCode.Text <> "091" Then


            ' Each disqualifying case clears columns 2 to 7 of row 1 and resets rBasicFree; column
            ' 8 of row 1 is not written anywhere on this path.
            If D1(0, 1).Value = False Then

                rBasicFree = 0
                D1(2, 1).Value = 0
                D1(3, 1).Value = 0
                D1(4, 1).Value = 0
                D1(5, 1).Value = 0
                D1(6, 1).Value = 0
                D1(7, 1).Value = 0
                dototals()

            Else
                ' Single mode gives row 1 no premium even when it is ticked, and the tick itself
                ' is left as it is.
                If (Mid(modee, 1, 1) = "S") Then
                    rBasicFree = 0
                    D1(2, 1).Value = 0
                    D1(3, 1).Value = 0
                    D1(4, 1).Value = 0
                    D1(5, 1).Value = 0
                    D1(6, 1).Value = 0
                    D1(7, 1).Value = 0
                    dototals()

                Else

                    ' Row 1 needs txtNBD between 18 and 60 inclusive; values outside that range
                    ' zero the row but keep its tick.
                    If (Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 60) Then

                        rBasicFree = 0
                        D1(2, 1).Value = 0
                        D1(3, 1).Value = 0
                        D1(4, 1).Value = 0
                        D1(5, 1).Value = 0
                        D1(6, 1).Value = 0
                        D1(7, 1).Value = 0
                        dototals()

                    Else

                        If (Mid(ComboMode.Text, 1, 1) = "S") Then 'Single
                            rBasicFree = 0
                            D1(2, 1).Value = 0
                            D1(3, 1).Value = 0
                            D1(4, 1).Value = 0
                            D1(5, 1).Value = 0
                            D1(6, 1).Value = 0
                            D1(7, 1).Value = 0

                            dototals()

                        Else

                            If D1(0, 1).Value = True Then
                                ' A DBNull amount is replaced by 0 so the Val comparisons below
                                ' see a number.
                                If IsDBNull(D1(2, 1).Value) Then
                                    D1(2, 1).Value = 0
                                End If
                                If Val(D1(2, 1).Value) = 0 Then
                                    ' With no amount entered, row 1 takes the full sum assured,
                                    ' capped at 5000000.
                                    rBasicFree = Val(txtSA.Text)
                                    If rBasicFree > 5000000 Then
                                        rBasicFree = 5000000

                                    End If
                                    ' Val(PlanCode) compares numerically, so both 89 and 089 use 2
                                    ' per 1000 instead of 1 per 1000.
                                    If (Val(PlanCode) <> CDbl("89")) Then


                                        D1(2, 1).Value = rBasicFree
                                        ' Premiums are the per-1000 rate spread over 1, 2, 4 and
                                        ' 12 instalments. For SA 500000 at 1 per 1000 this gives
                                        ' 500, 250, 125, 41.67 rounded to 42, and 42; plan 89
                                        ' would give 1000, 500, 250, 83 and 83.
                                        D1(3, 1).Value = Math.Round(rBasicFree * 0.001)
                                        D1(4, 1).Value = Math.Round(rBasicFree * 0.001 / 2)
                                        D1(5, 1).Value = Math.Round(rBasicFree * 0.001 / 4)
                                        D1(6, 1).Value = Math.Round(rBasicFree * 0.001 / 12)
                                        ' Columns 6 and 7 of row 1 are equal, unlike row 0, where
                                        ' column 7 carries a 5 percent loading.
                                        D1(7, 1).Value = Math.Round(rBasicFree * 0.001 / 12)
                                        dototals()

                                    Else
                                        D1(2, 1).Value = rBasicFree
                                        D1(3, 1).Value = Math.Round(rBasicFree * 0.002)
                                        D1(4, 1).Value = Math.Round(rBasicFree * 0.002 / 2)
                                        D1(5, 1).Value = Math.Round(rBasicFree * 0.002 / 4)
                                        D1(6, 1).Value = Math.Round(rBasicFree * 0.002 / 12)
                                        D1(7, 1).Value = Math.Round(rBasicFree * 0.002 / 12)
                                        dototals()

                                    End If
                                ElseIf Val(D1(2, 1).Value) >= Val(txtSA.Text) Then
                                    ' An amount at or above the sum assured is pulled back to the
                                    ' sum assured, again capped at 5000000.
                                    rBasicFree = Val(txtSA.Text)
                                    If rBasicFree > 5000000 Then
                                        rBasicFree = 5000000

                                    End If
                                    If (Val(PlanCode) <> CDbl("89")) Then


                                        D1(2, 1).Value = rBasicFree
                                        D1(3, 1).Value = Math.Round(rBasicFree * 0.001)
                                        D1(4, 1).Value = Math.Round(rBasicFree * 0.001 / 2)
                                        D1(5, 1).Value = Math.Round(rBasicFree * 0.001 / 4)
                                        D1(6, 1).Value = Math.Round(rBasicFree * 0.001 / 12)
                                        D1(7, 1).Value = Math.Round(rBasicFree * 0.001 / 12)
                                        dototals()

                                    Else
                                        D1(2, 1).Value = rBasicFree
                                        D1(3, 1).Value = Math.Round(rBasicFree * 0.002)
                                        D1(4, 1).Value = Math.Round(rBasicFree * 0.002 / 2)
                                        D1(5, 1).Value = Math.Round(rBasicFree * 0.002 / 4)
                                        D1(6, 1).Value = Math.Round(rBasicFree * 0.002 / 12)
                                        D1(7, 1).Value = Math.Round(rBasicFree * 0.002 / 12)
                                        dototals()

                                    End If


                                ElseIf Val(D1(2, 1).Value) > 0 And Val(D1(2, 1).Value) < Val(txtSA.Text) Then
                                    ' A smaller entered amount is kept but capped, set to 0 below
                                    ' 25000, and trimmed down to a multiple of 5000; for example
                                    ' 123456 becomes 120000, and 24000 becomes 0.
                                    rBasicFree = Val(D1(2, 1).Value)
                                    If rBasicFree > 5000000 Then
                                        rBasicFree = 5000000

                                    End If
                                    If rBasicFree < 25000 Then
                                        rBasicFree = 0

                                    End If

                                    ' Mod on a Double keeps the fraction, so 120000.5 also trims
                                    ' to 120000.
                                    If rBasicFree Mod 5000 > 0 Then

                                        rBasicFree = rBasicFree - (rBasicFree Mod 5000)

                                    End If

                                    If (Val(PlanCode) <> CDbl("89")) Then

                                        D1(2, 1).Value = rBasicFree
                                        D1(3, 1).Value = Math.Round(rBasicFree * 0.001)
                                        D1(4, 1).Value = Math.Round(rBasicFree * 0.001 / 2)
                                        D1(5, 1).Value = Math.Round(rBasicFree * 0.001 / 4)
                                        D1(6, 1).Value = Math.Round(rBasicFree * 0.001 / 12)
                                        D1(7, 1).Value = Math.Round(rBasicFree * 0.001 / 12)
                                        dototals()

                                    Else
                                        D1(2, 1).Value = rBasicFree
                                        D1(3, 1).Value = Math.Round(rBasicFree * 0.002)
                                        D1(4, 1).Value = Math.Round(rBasicFree * 0.002 / 2)
                                        D1(5, 1).Value = Math.Round(rBasicFree * 0.002 / 4)
                                        D1(6, 1).Value = Math.Round(rBasicFree * 0.002 / 12)
                                        D1(7, 1).Value = Math.Round(rBasicFree * 0.002 / 12)
                                        dototals()

                                    End If

                                End If
                            End If


                        End If
                    End If
                End If

            End If

            '********************HDI****************************
            If PlanCode = "103" Then
                ' Plan 103 has rows 2 to 4 unticked and their amounts cleared, but their premium
                ' columns are left as they were.
                D1(0, 2).Value = False
                D1(0, 3).Value = False
                D1(0, 4).Value = False
                D1(2, 2).Value = 0
                D1(2, 3).Value = 0
                D1(2, 4).Value = 0
                dototals()

            ElseIf PlanCode = "089" Or PlanCode = "89" Then
                ' Plan 89, in either spelling, gets the same clearing as plan 103 but with no
                ' dototals call afterwards.
                D1(0, 2).Value = False
                D1(0, 3).Value = False
                D1(0, 4).Value = False
                D1(2, 2).Value = 0
                D1(2, 3).Value = 0
                D1(2, 4).Value = 0


            ElseIf PlanCode <> "091" And PlanCode <> "91" Then
                ' THDI starts from row 1's amount, but every branch that reads it assigns it
                ' first.
                Dim THDI As Double = D1(2, 1).Value
                ' Row 2 is cleared across columns 2 to 8 when it is unticked, when txtNBD is below
                ' 18 or txtLBD above 60, or when the sum assured is under 100000; the last two
                ' cases also untick it.
                If ((D1(0, 2).Value = False)) Then
                    D1(2, 2).Value = 0
                    D1(3, 2).Value = 0
                    D1(4, 2).Value = 0
                    D1(5, 2).Value = 0
                    D1(6, 2).Value = 0
                    D1(7, 2).Value = 0
                    D1(8, 2).Value = 0
                    THDI = 0
                    dototals()

                Else
                    If (Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) > 60) Then

                        D1(0, 2).Value = False
                        D1(2, 2).Value = 0
                        D1(3, 2).Value = 0
                        D1(4, 2).Value = 0
                        D1(5, 2).Value = 0
                        D1(6, 2).Value = 0
                        D1(7, 2).Value = 0
                        D1(8, 2).Value = 0
                        THDI = 0
                        dototals()

                    Else
                        If (Val(txtSA.Text) < 100000) Then
                            D1(0, 2).Value = False
                            D1(2, 2).Value = 0
                            D1(3, 2).Value = 0
                            D1(4, 2).Value = 0
                            D1(5, 2).Value = 0
                            D1(6, 2).Value = 0
                            D1(7, 2).Value = 0
                            D1(8, 2).Value = 0
                            THDI = 0
                            dototals()
                        Else


                            ' Plans 133, 88, 088, 91 and 091 skip pricing and are unticked and
                            ' cleared in the Else at the end. All other plans call
                            ' calTermRiderRate first, since TRiderRate is read below right after
                            ' this call.
                            If (PlanCode <> "133" And PlanCode <> "88" And PlanCode <> "088" And PlanCode <> "91" And PlanCode <> "091") Then

                                calTermRiderRate()
                                If PlanCode = "91" Or PlanCode = "091" Or PlanCode = "88" Or PlanCode = "088" Or PlanCode = "133" Then

                                    THDI = 0
                                    D1(0, 2).Value = False
                                    D1(2, 2).Value = 0
                                    D1(3, 2).Value = 0
                                    D1(4, 2).Value = 0
                                    D1(5, 2).Value = 0
                                    D1(6, 2).Value = 0
                                    D1(7, 2).Value = 0
                                    dototals()

                                ElseIf D1(0, 2).Value = False Then
                                    THDI = 0
                                    D1(2, 2).Value = 0
                                    D1(3, 2).Value = 0
                                    D1(4, 2).Value = 0
                                    D1(5, 2).Value = 0
                                    D1(6, 2).Value = 0
                                    D1(7, 2).Value = 0
                                    D1(8, 2).Value = 0
                                    dototals()
                                Else
                                    ' These checks run in order: a sum assured under 100000, a
                                    ' txtNBD outside 18 to 50, or txtNBD plus the policy term
                                    ' above 60 clears columns 2 to 7 but keeps the tick. For
                                    ' example 45 plus a 20-year term gives 65, so row 2 is
                                    ' cleared.
                                    If Val(txtSA.Text) < 100000 Then
                                        THDI = 0
                                        D1(2, 2).Value = 0
                                        D1(3, 2).Value = 0
                                        D1(4, 2).Value = 0
                                        D1(5, 2).Value = 0
                                        D1(6, 2).Value = 0
                                        D1(7, 2).Value = 0
                                        dototals()


                                    ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Then
                                        THDI = 0
                                        D1(2, 2).Value = 0
                                        D1(3, 2).Value = 0
                                        D1(4, 2).Value = 0
                                        D1(5, 2).Value = 0
                                        D1(6, 2).Value = 0
                                        D1(7, 2).Value = 0
                                        dototals()


                                    Else
                                        If (Val(txtNBD.Text) + Val(ComboPolTerm.Text)) > 60 Then
                                            THDI = 0
                                            D1(2, 2).Value = 0
                                            D1(3, 2).Value = 0
                                            D1(4, 2).Value = 0
                                            D1(5, 2).Value = 0
                                            D1(6, 2).Value = 0
                                            D1(7, 2).Value = 0
                                            dototals()


                                        Else
                                            ' In single mode row 2 needs a term of 5 to 35;
                                            ' otherwise a ticked row 2 needs a term of 10 to 35.
                                            ' When neither test passes, row 2 is left exactly as
                                            ' it was.
                                            If (Mid(ComboMode.Text, 1, 1) = "S" And
                                                Val(ComboPolTerm.Text) >= 5 And Val(ComboPolTerm.Text) <= 35) Then

                                                ' Single pricing puts the whole premium in column 8
                                                ' and zeroes columns 3 to 7; this branch does not
                                                ' call dototals.
                                                If D1(0, 2).Value = True Then
                                                    D1(3, 2).Value = 0
                                                    D1(4, 2).Value = 0
                                                    D1(5, 2).Value = 0
                                                    D1(6, 2).Value = 0
                                                    D1(7, 2).Value = 0
                                                    If IsDBNull(D1(2, 2).Value) Then
                                                        D1(2, 2).Value = 0
                                                    End If
                                                    If Val(D1(2, 2).Value) = 0 Then
                                                        ' The amount is the sum assured capped at 2500000
                                                        ' and trimmed down to a multiple of 25000, and
                                                        ' column 8 is amount x TRiderRate / 1000. For SA
                                                        ' 1010000 and TRiderRate 3, that is 1000000 x 3 /
                                                        ' 1000 = 3000.
                                                        THDI = Val(txtSA.Text)
                                                        If THDI > 2500000 Then
                                                            THDI = 2500000

                                                        End If

                                                        ' Trimming happens after the cap, so 2500000 is kept
                                                        ' while 1030000 drops to 1025000; this branch has no
                                                        ' minimum, so a sum assured of 100000 to 124999
                                                        ' still gives 100000.
                                                        THDI = THDI - (THDI Mod 25000)
                                                        D1(2, 2).Value = THDI
                                                        D1(8, 2).Value = Math.Round(THDI * TRiderRate / 1000)

                                                    ElseIf Val(D1(2, 2).Value) >= Val(txtSA.Text) Then
                                                        THDI = Val(txtSA.Text)
                                                        If THDI > 2500000 Then
                                                            THDI = 2500000

                                                        End If

                                                        THDI = THDI - (THDI Mod 25000)
                                                        D1(2, 2).Value = THDI
                                                        D1(8, 2).Value = Math.Round(THDI * TRiderRate / 1000)

                                                    ElseIf Val(D1(2, 2).Value) > 0 And Val(D1(2, 2).Value) < Val(txtSA.Text) Then
                                                        ' A smaller entered amount is capped, dropped to 0
                                                        ' below 100000, then trimmed to a multiple of 25000,
                                                        ' so 140000 becomes 125000 and 90000 becomes 0.
                                                        THDI = Val(D1(2, 2).Value)
                                                        If THDI > 2500000 Then
                                                            THDI = 2500000

                                                        End If
                                                        If THDI < 100000 Then
                                                            THDI = 0

                                                        End If

                                                        THDI = THDI - (THDI Mod 25000)
                                                        D1(2, 2).Value = THDI
                                                        D1(8, 2).Value = Math.Round(THDI * TRiderRate / 1000)

                                                    End If

                                                End If

                                            ElseIf (D1(0, 2).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35) Then
                                                ' Regular pricing clears column 8 and splits the
                                                ' annual premium over 1, 2, 4 and 12 instalments,
                                                ' with no discount or loading, unlike row 0.
                                                D1(8, 2).Value = 0


                                                If IsDBNull(D1(2, 2).Value) Then
                                                    D1(2, 2).Value = 0
                                                End If

                                                If Val(D1(2, 2).Value) = 0 Then


                                                    THDI = Val(txtSA.Text)
                                                    If THDI > 2500000 Then
                                                        THDI = 2500000

                                                    End If

                                                    THDI = THDI - (THDI Mod 25000)
                                                    D1(2, 2).Value = THDI
                                                    ' With amount 1000000 and TRiderRate 3 the columns
                                                    ' get 3000, 1500, 750, 250 and 250; dividing by
                                                    ' 2000, 4000 and 12000 folds the per-1000 rate and
                                                    ' the instalment count together.
                                                    D1(3, 2).Value = Math.Round(THDI * TRiderRate / 1000)
                                                    D1(4, 2).Value = Math.Round(THDI * TRiderRate / 2000)
                                                    D1(5, 2).Value = Math.Round(THDI * TRiderRate / 4000)
                                                    D1(6, 2).Value = Math.Round(THDI * TRiderRate / 12000)
                                                    D1(7, 2).Value = Math.Round(THDI * TRiderRate / 12000)
                                                    dototals()

                                                ElseIf Val(D1(2, 2).Value) >= Val(txtSA.Text) Then


                                                    THDI = Val(txtSA.Text)
                                                    If THDI > 2500000 Then
                                                        THDI = 2500000

                                                    End If

                                                    THDI = THDI - (THDI Mod 25000)
                                                    D1(2, 2).Value = THDI
                                                    D1(3, 2).Value = Math.Round(THDI * TRiderRate / 1000)
                                                    D1(4, 2).Value = Math.Round(THDI * TRiderRate / 2000)
                                                    D1(5, 2).Value = Math.Round(THDI * TRiderRate / 4000)
                                                    D1(6, 2).Value = Math.Round(THDI * TRiderRate / 12000)
                                                    D1(7, 2).Value = Math.Round(THDI * TRiderRate / 12000)
                                                    dototals()

                                                ElseIf Val(D1(2, 2).Value) > 0 And Val(D1(2, 2).Value) <= Val(txtSA.Text) Then

                                                    ' Equality with the sum assured is caught by the
                                                    ' branch above, so only amounts strictly between 0
                                                    ' and the sum assured reach here; the 100000 floor
                                                    ' and 25000 step match single mode.
                                                    THDI = Val(D1(2, 2).Value)
                                                    If THDI > 2500000 Then
                                                        THDI = 2500000

                                                    End If
                                                    If THDI < 100000 Then
                                                        THDI = 0

                                                    End If

                                                    THDI = THDI - (THDI Mod 25000)
                                                    D1(2, 2).Value = THDI
                                                    D1(3, 2).Value = Math.Round(THDI * TRiderRate / 1000)
                                                    D1(4, 2).Value = Math.Round(THDI * TRiderRate / 2000)
                                                    D1(5, 2).Value = Math.Round(THDI * TRiderRate / 4000)
                                                    D1(6, 2).Value = Math.Round(THDI * TRiderRate / 12000)
                                                    D1(7, 2).Value = Math.Round(THDI * TRiderRate / 12000)
                                                    dototals()

                                                End If
                                            End If

                                        End If
                                    End If
                                End If
                            Else

                                D1(0, 2).Value = False
                                D1(2, 2).Value = 0
                                D1(3, 2).Value = 0
                                D1(4, 2).Value = 0
                                D1(5, 2).Value = 0
                                D1(6, 2).Value = 0
                                D1(7, 2).Value = 0
                                THDI = 0
                                dototals()

                            End If
                        End If
                    End If
                End If


                'IR
                If Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) < 18 Then

                    ' Row 3 is unticked for txtNBD or txtLBD below 18 before its rate is fetched;
                    ' cirRATE is read below right after calcirRate is called.
                    D1(0, 3).Value = False
                End If
                calcirRate()
                ' tircir falls back to 0 when row 3's amount is DBNull, and Val turns any other
                ' value into a number.
                Dim tircir As Double = If(IsDBNull(D1(2, 3).Value), 0, Val(D1(2, 3).Value))
                If PlanCode = "91" Or PlanCode = "091" Then

                    tircir = 0
                    D1(0, 3).Value = False
                    D1(2, 3).Value = 0
                    D1(3, 3).Value = 0
                    D1(4, 3).Value = 0
                    D1(5, 3).Value = 0
                    D1(6, 3).Value = 0
                    D1(7, 3).Value = 0
                    dototals()

                Else
                    ' An unticked row 3 is cleared across columns 2 to 8 and stays unticked.
                    If D1(0, 3).Value = False Then
                        tircir = 0
                        D1(2, 3).Value = 0
                        D1(3, 3).Value = 0
                        D1(4, 3).Value = 0
                        D1(5, 3).Value = 0
                        D1(6, 3).Value = 0
                        D1(7, 3).Value = 0
                        D1(8, 3).Value = 0
                        dototals()


                    Else
                        ' Row 3 has the same age window as row 2: txtNBD from 18 to 50, and txtNBD
                        ' plus term at most 60. Failing either test unticks the row and clears
                        ' columns 2 to 7.
                        If (Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Or (Val(txtNBD.Text) + Val(ComboPolTerm.Text)) > 60) Then
                            tircir = 0
                            D1(0, 3).Value = False
                            D1(2, 3).Value = 0
                            D1(3, 3).Value = 0
                            D1(4, 3).Value = 0
                            D1(5, 3).Value = 0
                            D1(6, 3).Value = 0
                            D1(7, 3).Value = 0

                            dototals()


                        Else

                            ' Both single and regular modes need a term of 10 to 35 for row 3;
                            ' outside that range nothing in row 3 is rewritten.
                            If (Mid(ComboMode.Text, 1, 1) = "S" And
                                Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35) Then

                                If D1(0, 3).Value = True Then

                                    If IsDBNull(D1(2, 3).Value) Then
                                        D1(2, 3).Value = 0
                                    End If
                                    If Val(D1(2, 3).Value) = 0 Then


                                        ' Single pricing: the amount is the sum assured capped at
                                        ' 500000 and trimmed down to a multiple of 10000, and only
                                        ' column 8 gets a premium.
                                        tircir = Val(txtSA.Text)
                                        If tircir > 500000 Then
                                            tircir = 500000

                                        End If
                                        ' The trim runs without the Mod check used in regular
                                        ' mode, with the same effect, since subtracting a zero
                                        ' remainder changes nothing.
                                        tircir = tircir - (tircir Mod 10000)
                                        D1(2, 3).Value = tircir

                                        ' Ccrate is reused as a rate reduction by amount band:
                                        ' 0.25 for 100000 to 199999 and 0.5 for 200000 upwards.
                                        ' Below 100000 neither branch runs, so Ccrate keeps the
                                        ' value it was given for row 0.
                                        If tircir > 99999 And tircir < 200000 Then
                                            Ccrate = 0.25

                                        ElseIf tircir > 199999 Then
                                            Ccrate = 0.5
                                        End If

                                        ' cirRATE is a field, so this subtraction changes the
                                        ' stored value itself, and anything reading cirRATE later
                                        ' sees the reduced rate unless it is set again.
                                        cirRATE = cirRATE - Ccrate

                                        D1(3, 3).Value = 0
                                        D1(4, 3).Value = 0
                                        D1(5, 3).Value = 0
                                        D1(6, 3).Value = 0
                                        D1(7, 3).Value = 0


                                        ' Example: SA 250000 gives amount 250000 and a reduction
                                        ' of 0.5, so with cirRATE 4 the single premium is 250000 x
                                        ' 3.5 / 1000 = 875.
                                        D1(8, 3).Value = Math.Round(((tircir * cirRATE) / 1000))

                                    ElseIf Val(D1(2, 3).Value) >= Val(txtSA.Text) Then


                                        tircir = Val(txtSA.Text)
                                        If tircir > 500000 Then
                                            tircir = 500000

                                        End If
                                        tircir = tircir - (tircir Mod 10000)
                                        D1(2, 3).Value = tircir

                                        If tircir > 99999 And tircir < 200000 Then
                                            Ccrate = 0.25

                                        ElseIf tircir > 199999 Then
                                            Ccrate = 0.5
                                        End If

                                        cirRATE = cirRATE - Ccrate


                                        D1(3, 3).Value = 0
                                        D1(4, 3).Value = 0
                                        D1(5, 3).Value = 0
                                        D1(6, 3).Value = 0
                                        D1(7, 3).Value = 0
                                        D1(8, 3).Value = Math.Round(((tircir * cirRATE) / 1000))
                                    ElseIf Val(D1(2, 3).Value) > 0 And Val(D1(2, 3).Value) < Val(txtSA.Text) Then
                                        tircir = Val(D1(2, 3).Value)
                                        If tircir > 500000 Then
                                            tircir = 500000

                                        End If
                                        ' A smaller entered amount is capped at 500000, dropped to
                                        ' 0 below 100000, then trimmed to a multiple of 10000;
                                        ' 155000 becomes 150000 with a 0.25 reduction.
                                        If tircir < 100000 Then
                                            tircir = 0

                                        End If

                                        tircir = tircir - (tircir Mod 10000)
                                        D1(2, 3).Value = tircir


                                        If tircir > 99999 And tircir < 200000 Then
                                            Ccrate = 0.25

                                        ElseIf tircir > 199999 Then
                                            Ccrate = 0.5
                                        End If

                                        cirRATE = cirRATE - Ccrate


                                        D1(3, 3).Value = 0
                                        D1(4, 3).Value = 0
                                        D1(5, 3).Value = 0
                                        D1(6, 3).Value = 0
                                        D1(7, 3).Value = 0
                                        D1(8, 3).Value = Math.Round(((tircir * cirRATE) / 1000))
                                    End If
                                End If
                            ElseIf (D1(0, 3).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35) Then
                                ' Regular pricing clears column 8 and applies the same pattern as
                                ' row 0: 2 percent off yearly, 1 percent off half-yearly, plain
                                ' quarterly and monthly, and a 5 percent loading in column 7. No
                                ' Ccrate reduction is applied in this branch.
                                D1(8, 3).Value = 0


                                If IsDBNull(D1(2, 3).Value) Then
                                    D1(2, 3).Value = 0
                                End If

                                If Val(D1(2, 3).Value) = 0 Then

                                    tircir = Val(txtSA.Text)
                                    If tircir > 500000 Then
                                        tircir = 500000

                                    End If
                                    If tircir Mod 10000 > 0 Then
                                        tircir = tircir - (tircir Mod 10000)

                                    End If
                                    D1(2, 3).Value = tircir
                                    ' With amount 200000 and cirRATE 4: yearly 200000 x 3.92 /
                                    ' 1000 = 784, half-yearly 200000 x 3.96 / 2000 = 396,
                                    ' quarterly 200, monthly 66.67 rounded to 67, and column 7
                                    ' 200000 x 4.2 / 12000 = 70.
                                    D1(3, 3).Value = Math.Round((tircir * (cirRATE - (cirRATE * 2 / 100))) / 1000)
                                    D1(4, 3).Value = Math.Round((tircir * (cirRATE - (cirRATE * 1 / 100))) / 2000)
                                    D1(5, 3).Value = Math.Round((tircir * cirRATE) / 4000)
                                    D1(6, 3).Value = Math.Round((tircir * cirRATE) / 12000)
                                    D1(7, 3).Value = Math.Round((tircir * (cirRATE + (cirRATE * 5 / 100))) / 12000)
                                    dototals()


                                ElseIf Val(D1(2, 3).Value) >= Val(txtSA.Text) Then
                                    tircir = Val(txtSA.Text)
                                    If tircir > 500000 Then
                                        tircir = 500000

                                    End If
                                    If tircir Mod 10000 > 0 Then
                                        tircir = tircir - (tircir Mod 10000)

                                    End If
                                    D1(2, 3).Value = tircir
                                    D1(3, 3).Value = Math.Round((tircir * (cirRATE - (cirRATE * 2 / 100))) / 1000)
                                    D1(4, 3).Value = Math.Round((tircir * (cirRATE - (cirRATE * 1 / 100))) / 2000)
                                    D1(5, 3).Value = Math.Round((tircir * cirRATE) / 4000)
                                    D1(6, 3).Value = Math.Round((tircir * cirRATE) / 12000)
                                    D1(7, 3).Value = Math.Round((tircir * (cirRATE + (cirRATE * 5 / 100))) / 12000)
                                    dototals()


                                ElseIf Val(D1(2, 3).Value) > 0 And Val(D1(2, 3).Value) < Val(txtSA.Text) Then

                                    tircir = Val(D1(2, 3).Value)
                                    If tircir > 500000 Then
                                        tircir = 500000

                                    End If
                                    If tircir Mod 10000 > 0 Then
                                        tircir = tircir - (tircir Mod 10000)

                                    End If
                                    ' For regular modes the floor on a smaller entered amount is
                                    ' 50000, applied after trimming to a multiple of 10000,
                                    ' instead of the 100000 floor used in single mode; 54000 trims
                                    ' to 50000 and is kept.
                                    If tircir < 50000 Then
                                        tircir = 0
                                    End If
                                    D1(2, 3).Value = tircir
                                    D1(3, 3).Value = Math.Round((tircir * (cirRATE - (cirRATE * 2 / 100))) / 1000)
                                    D1(4, 3).Value = Math.Round((tircir * (cirRATE - (cirRATE * 1 / 100))) / 2000)
                                    D1(5, 3).Value = Math.Round((tircir * cirRATE) / 4000)
                                    D1(6, 3).Value = Math.Round((tircir * cirRATE) / 12000)
                                    D1(7, 3).Value = Math.Round((tircir * (cirRATE + (cirRATE * 5 / 100))) / 12000)
                                    dototals()


                                End If

                            End If

                        End If
                    End If
                End If

                'PWB

                If PlanCode = "48" Or PlanCode = "048" Then
                    ' Plan 48 in single mode unticks row 4 and clears columns 2 to 7; columns 3 to
                    ' 7 are computed again at the end of this block regardless of the tick.
                    If Mid(ComboMode.Text, 1, 1) = "S" Then

                        tircir = 0
                        D1(0, 4).Value = False
                        D1(2, 4).Value = 0
                        D1(3, 4).Value = 0
                        D1(4, 4).Value = 0
                        D1(5, 4).Value = 0
                        D1(6, 4).Value = 0
                        D1(7, 4).Value = 0
                        dototals()


                    End If
                End If

                ' PWBRate is read below right after this call, and the checks that follow can only
                ' set it to 0, never raise it.
                calPWBRate()

                If PlanCode = "91" Or PlanCode = "091" Then

                    tircir = 0
                    D1(0, 4).Value = False
                    D1(2, 4).Value = 0
                    D1(3, 4).Value = 0
                    D1(4, 4).Value = 0
                    D1(5, 4).Value = 0
                    D1(6, 4).Value = 0
                    D1(7, 4).Value = 0
                    dototals()
                    PWBRate = 0


                End If

                ' Plans 88, 088 and 133 untick and clear row 4 here, and PWBRate is zeroed for
                ' them a few lines down, so their recomputed columns come out as 0.
                If PlanCode = "88" Or PlanCode = "133" Or PlanCode = "088" Then

                    D1(0, 4).Value = False
                    D1(2, 4).Value = 0
                    D1(3, 4).Value = 0
                    D1(4, 4).Value = 0
                    D1(5, 4).Value = 0
                    D1(6, 4).Value = 0
                    D1(7, 4).Value = 0
                    dototals()

                End If


                ' Row 4 depends on row 3: when row 3 is unticked, row 4 is unticked too and its
                ' rate is zeroed.
                If D1(0, 3).Value = False Then
                    D1(0, 4).Value = False
                    PWBRate = 0

                End If


                If PlanCode = "88" Or PlanCode = "088" Or PlanCode = "133" Then
                    PWBRate = 0
                End If


                ' Each of columns 3 to 7 in row 4 is a percentage of the same column summed over
                ' rows 0, 1 and 2, so those rows must be final before this point; column 8 of row
                ' 4 is not computed. Example: yearly amounts 23500 + 500 + 3000 = 27000 at PWBRate
                ' 2 give 540.
                Dim tm As Double = Val(D1(3, 0).Value) + Val(D1(3, 1).Value) + Val(D1(3, 2).Value)
                D1(3, 4).Value = Math.Round(tm * PWBRate / 100)

                '**************************************
                '**************************************
                Dim tm2year As Double = Val(D1(4, 0).Value) + Val(D1(4, 1).Value) + Val(D1(4, 2).Value)
                D1(4, 4).Value = Math.Round(tm2year * PWBRate / 100)

                Dim tm4month As Double = Val(D1(5, 0).Value) + Val(D1(5, 1).Value) + Val(D1(5, 2).Value)
                D1(5, 4).Value = Math.Round(tm4month * PWBRate / 100)

                Dim tm12month As Double = Val(D1(6, 0).Value) + Val(D1(6, 1).Value) + Val(D1(6, 2).Value)
                D1(6, 4).Value = Math.Round(tm12month * PWBRate / 100)

                Dim tmSingle As Double = Val(D1(7, 0).Value) + Val(D1(7, 1).Value) + Val(D1(7, 2).Value)
                D1(7, 4).Value = Math.Round(tmSingle * PWBRate / 100)

                ' Called last on this path, once row 4 has been written.
                dototals()

            Else
                ' Rows 2 to 4 are unticked and their amounts cleared, leaving their premium
                ' columns as they were.
                D1(0, 2).Value = False
                D1(0, 3).Value = False
                D1(0, 4).Value = False
                D1(2, 2).Value = 0
                D1(2, 3).Value = 0
                D1(2, 4).Value = 0
            End If
        Else
            ' Plan 91: row 1 is forced on with the sum assured capped at 750000 and no premium in
            ' columns 3 to 8, and rows 2 to 4 are unticked with their other columns left as they
            ' were.
            D1(0, 1).Value = True
            rBasicFree = Val(txtSA.Text)
            If rBasicFree > 750000 Then
                rBasicFree = 750000

            End If
            D1(2, 1).Value = rBasicFree
            D1(3, 1).Value = 0
            D1(4, 1).Value = 0
            D1(5, 1).Value = 0
            D1(6, 1).Value = 0
            D1(7, 1).Value = 0
            D1(8, 1).Value = 0
            D1(0, 2).Value = False
            D1(0, 3).Value = False
            D1(0, 4).Value = False
            dototals()
        End If


        ' Plans 814 and 817 enable and tick SerTax and enable ComboSetOption; nothing here
        ' disables them for other plans, so those controls keep whatever state they already had.
        If PlanCode = "814" Or PlanCode = "817" Then
            SerTax.Enabled = True
            ComboSetOption.Enabled = True

            SerTax.Checked = True


        End If
    End Sub





End Class
