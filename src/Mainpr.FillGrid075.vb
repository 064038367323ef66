' Recomputes the premium table held in D1 for the plan entered on the form. Row 0 is the base
' plan, row 1 is GPA, row 2 is the term rider, row 3 is CIRR r1 and row 4 is CIRR r2. Column 0
' holds the tick, column 2 the sum assured, and columns 3 to 7 the annual, semi-annual, quarterly,
' monthly and monthly CC/SSP premiums. The base row is priced first from TPrate. Each rider row is
' then either cleared or sized and priced from the rate read after its caltermriderRate,
' calcirRate or calPWBRate call. The rows must stay in this order, because the CIRR r2 premium is
' a percentage of the base, GPA and term rider premiums already written.
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads plan code, terms, mode and sum assured from the form on each call and rewrites every
    ''' row, so it can be rerun after any input change; user-entered sums assured in rows 2 and 3
    ''' survive if below txtSA.Text, while row 1's is zeroed first.
    ''' </summary>
    Private Sub FillGrid075()

        ' Zeroing the GPA sum assured here means that when the GPA row is ticked and the age is
        ' valid, its sum assured is always rebuilt from txtSA.Text further down.
        D1.Item(2, 1).Value = 0

        ' The base row is always ticked, and its sum assured column shows the raw text of txtSA.
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text

        Dim strPlanCode As String, intPolTerm, intPPT As Integer
        strPlanCode = txtPlanCode.Text
        ' Assigning combo text to Integer converts implicitly, so text that is not numeric throws,
        ' unlike the Val calls below, which give 0.
        intPolTerm = ComboPolTerm.Text
        intPPT = ComboPPT.Text
        Dim mode As String
        mode = ComboMode.Text

        ' iNBD is an Integer, so a fractional age from Val is rounded on assignment, for example
        ' 35.5 becomes 36.
        Dim iNBD As Integer, iSa As Double
        Dim opt1, opt2, opt3, opt4, opt5 As Double
        iNBD = 0
        iSa = Val(txtSA.Text)
        opt1 = 0
        ' Only these four plan codes pass the age to the rate lookup; every other plan looks up
        ' with age 0.
        If strPlanCode = "75" Or strPlanCode = "93" Or strPlanCode = "820" Or strPlanCode = "821" Then
            iNBD = Val(txtNBD.Text)
        End If

        ' TPrate is a class field, so the rate stays available to other methods after this call.
        TPrate = TPrates.TPRateTables.TPratesNew(strPlanCode, intPolTerm, intPPT, iNBD)

        Dim opt As Integer, brate As Double, smrate As Double
        opt = 0
        brate = 0
        smrate = 0

        ' smrate is a flat deduction per thousand sum assured, chosen by sum-assured band and, for
        ' 820/821, by whether the mode is Single.
        If strPlanCode = "820" Or strPlanCode = "821" Then ' 4 RIDERS
            If mode = "Single" Then
                smrate = 0
            Else
                ' For 820/821 a sum assured of 200000 to 495000 takes 2, and anything above 495000
                ' takes 3.
                If iSa >= 200000 Then

                    If iSa >= 200000 And iSa <= 495000 Then
                        smrate = 2
                    Else
                        smrate = 3
                    End If

                Else
                    smrate = 0
                End If
            End If

        Else ' COMBO PLAN
            ' Other plans take 1 for 55000 to 100000, 2 above 100000, and nothing below 55000.
            If iSa >= 55000 Then
                If iSa >= 55000 And iSa <= 100000 Then
                    smrate = 1
                Else
                    smrate = 2
                End If
            Else
                smrate = 0
            End If
        End If
        ' Each mode block uses the same formula, TPrate less brate percent of itself, less smrate,
        ' times sum assured in thousands, divided by opt payments per year.
        opt = 1 'mode = "Annual"
        If strPlanCode = "820" Or strPlanCode = "821" Then
            brate = 2
        Else
            brate = 3
        End If
        ' Worked example for plan 820, TPrate 50, SA 300000, non-single mode: smrate 2, so (50 - 1
        ' - 2) * 300 = 14100 annual.
        opt1 = (TPrate - ((TPrate * brate) / 100) - smrate) * iSa / 1000

        ' The age extra is added per thousand sum assured before the division by opt, so a rate of
        ' 2 on 300000 adds 600 a year and 50 a month.
        If CBageExtraPrm.Checked Then ' ONLY FOR AGE PREMIUM REVIEW
            If Not txtAgeExtraRate.Text = "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    opt1 = opt1 + iSa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If

        ' Math.Round uses banker's rounding here, so exact halves go to the even whole number.
        opt1 = Math.Round(opt1 / opt)
        D1.Item(3, 0).Value = opt1 ''ANNUAL

        ' With the same example, semi-annual is (50 - 0.5 - 2) * 300 / 2 = 7125.
        opt = 2 'mode = "Semi-Annual"
        If strPlanCode = "820" Or strPlanCode = "821" Then
            brate = 1
        Else
            brate = 1.5
        End If
        opt1 = (TPrate - ((TPrate * brate) / 100) - smrate) * iSa / 1000

        If CBageExtraPrm.Checked Then ' ONLY FOR AGE PREMIUM REVIEW
            If Not txtAgeExtraRate.Text = "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    opt1 = opt1 + iSa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If

        opt1 = Math.Round(opt1 / opt)
        D1.Item(4, 0).Value = opt1 ''SEMI-ANNUAL

        ' Quarterly and monthly get no rate adjustment: (50 - 2) * 300 / 4 = 3600, and / 12 =
        ' 1200.
        opt = 4 'mode = "Quarterly"
        brate = 0
        opt1 = (TPrate - ((TPrate * brate) / 100) - smrate) * iSa / 1000

        If CBageExtraPrm.Checked Then ' ONLY FOR AGE PREMIUM REVIEW
            If Not txtAgeExtraRate.Text = "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    opt1 = opt1 + iSa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If

        opt1 = Math.Round(opt1 / opt)
        D1.Item(5, 0).Value = opt1 ''QUARTERLY

        opt = 12 'mode = "Monthly"
        brate = 0
        opt1 = (TPrate - ((TPrate * brate) / 100) - smrate) * iSa / 1000

        If CBageExtraPrm.Checked Then ' ONLY FOR AGE PREMIUM REVIEW
            If Not txtAgeExtraRate.Text = "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    opt1 = opt1 + iSa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        opt1 = Math.Round(opt1 / opt)
        D1.Item(6, 0).Value = opt1 ''MONTHLY 'NACH

        opt = 12 'mode = "Monthly"
        ' A negative brate turns the discount into a 5 percent loading: (50 + 2.5 - 2) * 300 / 12
        ' = 1262.5, which rounds to 1262.
        brate = -5
        opt1 = (TPrate - ((TPrate * brate) / 100) - smrate) * iSa / 1000

        If CBageExtraPrm.Checked Then ' ONLY FOR AGE PREMIUM REVIEW
            If Not txtAgeExtraRate.Text = "" Then
                If IsNumeric(txtAgeExtraRate.Text) Then
                    opt1 = opt1 + iSa * Val(txtAgeExtraRate.Text) / 1000
                End If
            End If
        End If
        opt1 = Math.Round(opt1 / opt)
        D1.Item(7, 0).Value = opt1 ''MONTHLY CC/SSP

        ' Row 0 is final from here, and its premium columns feed the CIRR r2 sums at the end.
        dototals()

        ' GPA
        Dim gparate As Double
        ' gparate is overwritten in every branch below before it is used.
        gparate = D1.Item(2, 1).Value
        ' Unticking GPA clears its sum assured and all five premium columns.
        If D1.Item(0, 1).Value = False Then

            gparate = 0
            D1.Item(2, 1).Value = 0  'gpa sa
            D1.Item(3, 1).Value = 0  'gpa prm
            D1.Item(4, 1).Value = 0  'gpa prm
            D1.Item(5, 1).Value = 0  'gpa prm
            D1.Item(6, 1).Value = 0  'gpa prm
            D1.Item(7, 1).Value = 0  'gpa prm
            dototals()

        ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 60 Then
            ' Reached when the age in txtNBD is below 18 or above 60; the tick is also removed, so
            ' the row stays off until ticked again.
            gparate = 0
            D1.Item(0, 1).Value = False
            D1.Item(2, 1).Value = 0  'gpa sa
            D1.Item(3, 1).Value = 0  'gpa prm
            D1.Item(4, 1).Value = 0  'gpa prm
            D1.Item(5, 1).Value = 0  'gpa prm
            D1.Item(6, 1).Value = 0  'gpa prm
            D1.Item(7, 1).Value = 0  'gpa prm
            dototals()

        ElseIf D1.Item(0, 1).Value = True Then

            ' An empty cell is turned into 0 first, so the Val comparisons below see a number.
            If IsDBNull(D1.Item(2, 1).Value) Then D1.Item(2, 1).Value = 0
            If Val(D1.Item(2, 1).Value) = 0 Then

                ' GPA sum assured follows the base sum assured, capped at 5000000, and costs 1 per
                ' thousand a year split by frequency. For example, 300000 gives 300, 150, 75, 25
                ' and 25.
                gparate = Val(txtSA.Text)
                If (gparate > 5000000) Then
                    gparate = 5000000
                End If

                D1.Item(2, 1).Value = gparate  'gpa sa
                D1.Item(3, 1).Value = Math.Round(gparate * (0.001))
                D1.Item(4, 1).Value = Math.Round((gparate * (0.001) / 2))
                D1.Item(5, 1).Value = Math.Round((gparate * (0.001) / (4)))
                D1.Item(6, 1).Value = Math.Round((gparate * (0.001) / (12)))
                D1.Item(7, 1).Value = Math.Round((gparate * (0.001) / (12)))
                dototals()

            ElseIf Val(D1.Item(2, 1).Value) >= Val(txtSA.Text) Then

                ' An entered GPA sum assured at or above the base is pulled down to the base, or
                ' to the cap.
                gparate = Val(txtSA.Text)
                If (gparate > 5000000) Then
                    gparate = 5000000
                End If

                D1.Item(2, 1).Value = gparate  'gpa sa
                D1.Item(3, 1).Value = Math.Round(gparate * (0.001))
                D1.Item(4, 1).Value = Math.Round((gparate * (0.001) / 2))
                D1.Item(5, 1).Value = Math.Round((gparate * (0.001) / (4)))
                D1.Item(6, 1).Value = Math.Round((gparate * (0.001) / (12)))
                D1.Item(7, 1).Value = Math.Round((gparate * (0.001) / (12)))
                dototals()
            ElseIf Val(D1.Item(2, 1).Value) > 0 And Val(D1.Item(2, 1).Value) < Val(txtSA.Text) Then

                ' A GPA sum assured entered below the base is kept, but it is capped, set to 0
                ' under 25000, and rounded down to a multiple of 5000, so 48000 becomes 45000.
                gparate = Val(D1.Item(2, 1).Value)
                If (gparate > 5000000) Then
                    gparate = 5000000
                End If
                If gparate < 25000 Then
                    gparate = 0
                End If
                If gparate Mod 5000 > 0 Then
                    gparate = gparate - (gparate Mod 5000)
                End If

                D1.Item(2, 1).Value = gparate  'gpa sa
                D1.Item(3, 1).Value = Math.Round(gparate * (0.001))
                D1.Item(4, 1).Value = Math.Round((gparate * (0.001) / 2))
                D1.Item(5, 1).Value = Math.Round((gparate * (0.001) / (4)))
                D1.Item(6, 1).Value = Math.Round((gparate * (0.001) / (12)))
                D1.Item(7, 1).Value = Math.Round((gparate * (0.001) / (12)))
                dototals()
            End If

        End If

        ' term rider
        caltermriderRate()

        Dim terpolsa As Double
        terpolsa = D1.Item(3, 1).Value
        ' The term rider is cleared when unticked, when its age and term limits fail, or when the
        ' base sum assured is under 100000.
        If D1.Item(0, 2).Value = False Then
            terpolsa = 0
            D1.Item(2, 2).Value = 0
            D1.Item(3, 2).Value = 0
            D1.Item(4, 2).Value = 0
            D1.Item(5, 2).Value = 0
            D1.Item(6, 2).Value = 0
            D1.Item(7, 2).Value = 0
            dototals()

        ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Or Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60 Or Val(ComboPolTerm.Text) < 10 Or Val(ComboPolTerm.Text) > 35 Then
            ' The term rider needs age 18 to 50, a policy term of 10 to 35 and age plus policy
            ' term of at most 60. Otherwise it is unticked and cleared.
            terpolsa = 0
            D1.Item(0, 2).Value = False
            D1.Item(2, 2).Value = 0
            D1.Item(3, 2).Value = 0
            D1.Item(4, 2).Value = 0
            D1.Item(5, 2).Value = 0
            D1.Item(6, 2).Value = 0
            D1.Item(7, 2).Value = 0
            dototals()

        ElseIf Val(txtSA.Text) < 100000 Then
            ' A base sum assured under 100000 also unticks the term rider.
            terpolsa = 0
            D1.Item(0, 2).Value = False
            D1.Item(2, 2).Value = 0
            D1.Item(3, 2).Value = 0
            D1.Item(4, 2).Value = 0
            D1.Item(5, 2).Value = 0
            D1.Item(6, 2).Value = 0
            D1.Item(7, 2).Value = 0
            dototals()

        ElseIf D1.Item(0, 2).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35 Then

            ' An empty sum assured cell becomes 0 before it is compared below.
            If IsDBNull(D1.Item(2, 2).Value) Then D1.Item(2, 2).Value = 0
            If Val(D1.Item(2, 2).Value) = 0 Then

                ' The rider sum assured follows the base, capped at 2500000 and rounded down to a
                ' multiple of 25000. For example, 1260000 becomes 1250000, and with TRiderRate 1.2
                ' it costs 1500, 750, 375, 125 and 125.
                terpolsa = Val(txtSA.Text)
                If (terpolsa > 2500000) Then
                    terpolsa = 2500000
                End If
                terpolsa = terpolsa - (terpolsa Mod 25000)

                D1.Item(2, 2).Value = terpolsa
                ' TRiderRate is read after the caltermriderRate call above, and it is charged per
                ' thousand a year, divided by payments per year.
                D1.Item(3, 2).Value = Math.Round(terpolsa * (Me.TRiderRate) / (1000))
                D1.Item(4, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (2000)))
                D1.Item(5, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (4000)))
                D1.Item(6, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (12000)))
                D1.Item(7, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (12000)))
                dototals()

            ElseIf Val(D1.Item(2, 2).Value) >= Val(txtSA.Text) Then

                terpolsa = Val(txtSA.Text)
                If (terpolsa > 2500000) Then
                    terpolsa = 2500000
                End If
                terpolsa = terpolsa - (terpolsa Mod 25000)

                D1.Item(2, 2).Value = terpolsa
                D1.Item(3, 2).Value = Math.Round(terpolsa * (Me.TRiderRate) / (1000))
                D1.Item(4, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (2000)))
                D1.Item(5, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (4000)))
                D1.Item(6, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (12000)))
                D1.Item(7, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (12000)))
                dototals()
            ElseIf Val(D1.Item(2, 2).Value) > 0 And Val(D1.Item(2, 2).Value) < Val(txtSA.Text) Then

                ' A smaller entered rider sum assured is kept if it is at least 100000, then
                ' rounded down to a multiple of 25000, so 180000 becomes 175000.
                terpolsa = Val(D1.Item(2, 2).Value)
                If (terpolsa > 2500000) Then
                    terpolsa = 2500000
                End If
                If terpolsa < 100000 Then
                    terpolsa = 0
                End If
                terpolsa = terpolsa - (terpolsa Mod 25000)

                D1.Item(2, 2).Value = terpolsa
                D1.Item(3, 2).Value = Math.Round(terpolsa * (Me.TRiderRate) / (1000))
                D1.Item(4, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (2000)))
                D1.Item(5, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (4000)))
                D1.Item(6, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (12000)))
                D1.Item(7, 2).Value = Math.Round((terpolsa * (Me.TRiderRate) / (12000)))
                dototals()
            End If

        End If

        ' CIRR r1
        calcirRate()
        smrate = 0
        Dim sa As Double
        ' Row 4 depends on row 3, so every branch that clears row 3 also unticks and clears row 4.
        sa = Val(D1.Item(2, 3).Value)

        If D1.Item(0, 3).Value = False Then

            D1.Item(0, 4).Value = False '' if r1 is false then rr1 must be false
            sa = 0
            D1.Item(2, 3).Value = 0
            D1.Item(3, 3).Value = 0
            D1.Item(4, 3).Value = 0
            D1.Item(5, 3).Value = 0
            D1.Item(6, 3).Value = 0
            D1.Item(7, 3).Value = 0
            D1.Item(2, 4).Value = 0
            D1.Item(3, 4).Value = 0
            D1.Item(4, 4).Value = 0
            D1.Item(5, 4).Value = 0
            D1.Item(6, 4).Value = 0
            D1.Item(7, 4).Value = 0
            dototals()

        ElseIf Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Or Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60 Or Val(ComboPolTerm.Text) < 10 Or Val(ComboPolTerm.Text) > 35 Then
            ' The same age and term limits as the term rider apply here.
            sa = 0
            D1.Item(0, 3).Value = False
            D1.Item(0, 4).Value = False
            D1.Item(2, 3).Value = 0
            D1.Item(3, 3).Value = 0
            D1.Item(4, 3).Value = 0
            D1.Item(5, 3).Value = 0
            D1.Item(6, 3).Value = 0
            D1.Item(7, 3).Value = 0
            D1.Item(2, 4).Value = 0
            D1.Item(3, 4).Value = 0
            D1.Item(4, 4).Value = 0
            D1.Item(5, 4).Value = 0
            D1.Item(6, 4).Value = 0
            D1.Item(7, 4).Value = 0
            dototals()

        ElseIf Mid(ComboMode.Text, 1, 1) = "S" And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35 Then
            ' Only the first letter of the mode text is tested, so any mode text starting with S
            ' reaches this branch, not only Single.
            If D1.Item(0, 3).Value = True Then

                If IsDBNull(D1.Item(2, 3).Value) Then D1.Item(2, 3).Value = 0
                If Val(D1.Item(2, 3).Value) = 0 Then
                    ' Here the rider sum assured is capped at 500000 and rounded down to a
                    ' multiple of 10000.
                    sa = Val(txtSA.Text)
                    If (sa > 500000) Then
                        sa = 500000
                    End If
                    sa = sa - (sa Mod 10000)
                    D1.Item(2, 3).Value = sa
                    ' A discount off cirRATE applies: 0.25 for 100000 to 199999, and 0.5 from
                    ' 200000 up.
                    If sa > 99999 And sa < 200000 Then
                        smrate = 0.25
                    ElseIf sa > 199999 Then
                        smrate = 0.5
                    End If
                    ' This writes the discounted rate back into the cirRATE field, so any later
                    ' read of cirRATE in this call sees the reduced value.
                    cirRATE = cirRATE - smrate
                    D1.Item(3, 3).Value = 0
                    D1.Item(4, 3).Value = 0
                    D1.Item(5, 3).Value = 0
                    D1.Item(6, 3).Value = 0
                    D1.Item(7, 3).Value = 0

                    ' In this branch the modal columns are zeroed, and the whole premium goes in
                    ' column 8. For example, SA 250000 and cirRATE 4 give 3.5 * 250, which is 875.
                    D1.Item(8, 3).Value = Math.Round(sa * cirRATE / 1000)
                ElseIf Val(D1.Item(2, 3).Value) >= Val(txtSA.Text) Then

                    sa = Val(txtSA.Text)
                    If (sa > 500000) Then
                        sa = 500000
                    End If

                    sa = sa - (sa Mod 10000)
                    D1.Item(2, 3).Value = sa
                    If sa > 99999 And sa < 200000 Then
                        smrate = 0.25
                    ElseIf sa > 199999 Then
                        smrate = 0.5
                    End If
                    cirRATE = cirRATE - smrate
                    D1.Item(3, 3).Value = 0
                    D1.Item(4, 3).Value = 0
                    D1.Item(5, 3).Value = 0
                    D1.Item(6, 3).Value = 0
                    D1.Item(7, 3).Value = 0

                    D1.Item(8, 3).Value = Math.Round(sa * cirRATE / 1000)

                ElseIf Val(D1.Item(2, 3).Value) > 0 And Val(D1.Item(2, 3).Value) < Val(txtSA.Text) Then

                    sa = Val(D1.Item(2, 3).Value)
                    If (sa > 500000) Then
                        sa = 500000
                    End If
                    ' An entered sum assured under 100000 is dropped to 0 before the rounding.
                    If sa < 100000 Then
                        sa = 0
                    End If
                    sa = sa - (sa Mod 10000)

                    D1.Item(2, 3).Value = sa
                    If sa > 99999 And sa < 200000 Then
                        smrate = 0.25
                    ElseIf sa > 199999 Then
                        smrate = 0.5
                    End If
                    cirRATE = cirRATE - smrate
                    D1.Item(3, 3).Value = 0
                    D1.Item(4, 3).Value = 0
                    D1.Item(5, 3).Value = 0
                    D1.Item(6, 3).Value = 0
                    D1.Item(7, 3).Value = 0

                    D1.Item(8, 3).Value = Math.Round(sa * cirRATE / 1000)

                End If
            End If
        Else
            ' In the other modes the rider sum assured is sized as in the single branch, but it is
            ' priced per mode without any band discount.
            If D1.Item(0, 3).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35 Then

                If IsDBNull(D1.Item(2, 3).Value) Then D1.Item(2, 3).Value = 0
                If Val(D1.Item(2, 3).Value) = 0 Then

                    sa = Val(txtSA.Text)
                    If (sa > 500000) Then
                        sa = 500000
                    End If
                    If sa Mod 10000 > 0 Then
                        sa = sa - (sa Mod 10000)
                    End If

                    D1.Item(2, 3).Value = sa

                    ' Annual takes 2 percent off the rate and semi-annual 1 percent. For example,
                    ' SA 300000 and cirRATE 4 give 1176 and 594.
                    D1.Item(3, 3).Value = Math.Round(sa * (cirRATE - (cirRATE * 2) / (100)) / (1000))   'NCCS
                    D1.Item(4, 3).Value = Math.Round(sa * (cirRATE - (cirRATE * 1) / (100)) / (2000))  'SNCCS
                    D1.Item(5, 3).Value = Math.Round((sa * cirRATE / (4000)))      'QNCCS
                    D1.Item(6, 3).Value = Math.Round((sa * cirRATE / (12000)))           'MNCCS
                    ' The CC/SSP column adds a 5 percent loading, so the same example gives 300000
                    ' * 4.2 / 12000 = 105 a month.
                    D1.Item(7, 3).Value = Math.Round((sa * (cirRATE + (cirRATE * 5) / (100)) / (12000)))
                    dototals()

                ElseIf Val(D1.Item(2, 3).Value) >= Val(txtSA.Text) Then

                    sa = Val(txtSA.Text)
                    If (sa > 500000) Then
                        sa = 500000
                    End If

                    If sa Mod 10000 > 0 Then
                        sa = sa - (sa Mod 10000)
                    End If

                    D1.Item(2, 3).Value = sa
                    D1.Item(3, 3).Value = Math.Round(sa * (cirRATE - (cirRATE * 2) / (100)) / (1000))
                    D1.Item(4, 3).Value = Math.Round(sa * (cirRATE - (cirRATE * 1) / (100)) / (2000))
                    D1.Item(5, 3).Value = Math.Round((sa * cirRATE / (4000)))
                    D1.Item(6, 3).Value = Math.Round((sa * cirRATE / (12000)))
                    D1.Item(7, 3).Value = Math.Round(sa * (cirRATE + (cirRATE * 5) / (100)) / (12000))
                    dototals()

                ElseIf Val(D1.Item(2, 3).Value) > 0 And Val(D1.Item(2, 3).Value) < Val(txtSA.Text) Then

                    sa = Val(D1.Item(2, 3).Value)
                    If (sa > 500000) Then
                        sa = 500000
                    End If
                    If sa Mod 10000 > 0 Then
                        sa = sa - (sa Mod 10000)
                    End If
                    ' In this branch an entered sum assured under 50000 becomes 0 after the
                    ' rounding to 10000.
                    If sa < 50000 Then
                        sa = 0
                    End If

                    D1.Item(2, 3).Value = sa
                    D1.Item(3, 3).Value = Math.Round(sa * (cirRATE - (cirRATE * 2) / (100)) / (1000))
                    D1.Item(4, 3).Value = Math.Round(sa * (cirRATE - (cirRATE * 1) / (100)) / (2000))
                    D1.Item(5, 3).Value = Math.Round((sa * cirRATE / (4000)))
                    D1.Item(6, 3).Value = Math.Round((sa * cirRATE / (12000)))
                    D1.Item(7, 3).Value = Math.Round(sa * (cirRATE + (cirRATE * 5) / (100)) / (12000))
                    dototals()

                End If
            End If

        End If

        ' CIRR r2
        calPWBRate()

        ' CIRR r2 can only be on while CIRR r1 is ticked.
        If D1.Item(0, 3).Value = False Then

            D1.Item(0, 4).Value = False
        End If
        ' When ticked, each column is PWBRate percent of the base, GPA and term rider premiums in
        ' that column, and row 3's own premium is not part of the sum.
        If Not D1.Item(0, 4).Value = False Then

            Dim sum As Double

            ' BASIC + GPA + TERM RIDER PREMIUM FOR EACH MODE

            sum = Val(D1.Item(3, 0).Value) + Val(D1.Item(3, 1).Value) + Val(D1.Item(3, 2).Value)
            ' For example, 14100 + 300 + 1500 = 15900 at a PWBRate of 3 gives 477.
            D1.Item(3, 4).Value = Math.Round(sum * Me.PWBRate / 100)

            opt2 = Val(D1.Item(4, 0).Value) + Val(D1.Item(4, 1).Value) + Val(D1.Item(4, 2).Value)
            D1.Item(4, 4).Value = Math.Round(opt2 * Me.PWBRate / 100)

            opt3 = Val(D1.Item(5, 0).Value) + Val(D1.Item(5, 1).Value) + Val(D1.Item(5, 2).Value)
            D1.Item(5, 4).Value = Math.Round(opt3 * Me.PWBRate / 100)

            opt4 = Val(D1.Item(6, 0).Value) + Val(D1.Item(6, 1).Value) + Val(D1.Item(6, 2).Value)
            D1.Item(6, 4).Value = Math.Round(opt4 * Me.PWBRate / 100)

            opt5 = Val(D1.Item(7, 0).Value) + Val(D1.Item(7, 1).Value) + Val(D1.Item(7, 2).Value)
            D1.Item(7, 4).Value = Math.Round(opt5 * Me.PWBRate / 100)
            dototals()

        Else

            ' When off, CIRR r2's sum assured and every premium column are zeroed.
            sa = 0
            D1.Item(2, 4).Value = 0
            D1.Item(3, 4).Value = 0
            D1.Item(4, 4).Value = 0
            D1.Item(5, 4).Value = 0
            D1.Item(6, 4).Value = 0
            D1.Item(7, 4).Value = 0
            dototals()

        End If

        ' For plans 820 and 821, service tax and the set option are enabled, and service tax is
        ' ticked. For other plans these controls keep whatever state they had.
        If strPlanCode = "820" Or strPlanCode = "821" Then
            SerTax.Enabled = True
            ComboSetOption.Enabled = True
            SerTax.Checked = True
        End If

    End Sub

End Class
