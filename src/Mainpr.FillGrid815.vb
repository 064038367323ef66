' Works out the premiums for a base plan and its riders from the form's plan code, policy term,
' premium-paying term, mode and sum assured, and writes the results into D1 cells. The base rate
' comes from TPrates.TPRateTables.TPratesNew, and it is reduced by a sum-assured discount and by a
' per-mode TAAdd percentage. It is then spread across D1 indexes 3 to 7, or put only at index 8
' when the mode text starts with "S". Rows 1 to 4 each get a cover amount that is capped, floored
' and rounded down. Those rows use rates read after calls to caltermriderRate, calcirRate and
' calPWBRate, and the last row is priced from the premiums already written to rows 0 to 2.
' dototals runs again after each group of writes, so the order of the steps matters.
Imports System.Math


Partial Public Class Mainpr
    Inherits Form

    ''' <summary>
    ''' The first D1 index is the value kind: 0 a Boolean flag, 2 a cover amount, 3 to 7 amounts
    ''' divided by 1, 2, 4, 12 and 12, and 8 the "S"-mode amount. The second index is the row: 0
    ''' base, 1 OutIllness, 2 TRiders, 3 cirRidersSA, 4 the PWBRate row.
    ''' </summary>
    Private Sub FillGrid815()
        D1(0, 0).Value = True
        ' The raw text of txtSA is stored here, while SA below uses Val of the same text, so
        ' "150000abc" shows as typed but is priced as 150000.
        D1(2, 0).Value = txtSA.Text
        Dim Term As Integer
        Dim PPT As Integer
        Dim Age As Integer
        Dim pLifeRate As Double
        Dim SA As Double
        Dim Pw As Double
        Dim PlanCode As String
        Dim pMode As String

        PlanCode = txtPlanCode.Text
        ' CInt throws if the combo text is empty or not numeric, whereas Val on the text boxes
        ' quietly returns 0 for text it cannot parse.
        Term = CInt(ComboPolTerm.Text)
        PPT = CInt(ComboPPT.Text)
        pMode = ComboMode.Text
        Age = 0
        SA = Val(txtSA.Text)
        pLifeRate = 0


        ' Only the plan codes listed here take the rate-table age from txtNBD; 89 and 089 use
        ' txtEntryAge, and any other code looks up the table with Age 0.
        If PlanCode = "14" Or PlanCode = "815" Or PlanCode = "817" Or PlanCode = "014" Or PlanCode = "90" Or
       PlanCode = "090" Or PlanCode = "91" Or PlanCode = "091" Or PlanCode = "88" Or PlanCode = "088" Or PlanCode = "133" Or
       PlanCode = "48" Or PlanCode = "048" Or PlanCode = "103" Then

            Age = Val(txtNBD.Text)
        End If

        If PlanCode = "89" Or PlanCode = "089" Then Age = Val(txtEntryAge.Text)


        ' TPrate is a field, not a local, so the value read from the table here is also what the
        ' premium formulas below use.
        TPrate = TPrates.TPRateTables.TPratesNew(PlanCode, Term, PPT, Age)
        Dim GSTRate As Integer = 0
        Dim TAAdd As Double = 0
        Dim DisRate As Double = 0

        ' Plan 815 gets its discount per 1000 sum assured from tiers, and only when the mode is
        ' not "S". A sum assured between 195000 and 200000 (for example 197000), or between 995000
        ' and 1000000, matches no branch, so DisRate stays 0.
        If PlanCode = "815" Then
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                DisRate = 0
            Else
                If SA <= 195000 Then
                    DisRate = 0
                ElseIf SA >= 200000 And SA <= 495000 Then
                    DisRate = 1.5
                ElseIf SA >= 500000 And SA <= 995000 Then
                    DisRate = 2.5
                ElseIf SA >= 1000000 Then
                    DisRate = 3
                End If
            End If


        Else
            ' Every other plan code uses simpler tiers. SA from 55000 to 100000 gives 1, above
            ' 100000 gives 2, and below 55000 gives 0. For example, SA 80000 gives DisRate 1.
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    DisRate = 1
                Else
                    DisRate = 2
                End If

            Else
                DisRate = 0
            End If
        End If

        ' A mode text not starting with "S" fills D1 indexes 3 to 7 for the base row and zeroes
        ' index 8. An "S" mode does the reverse in the Else branch.
        If Mid(ComboMode.Text, 1, 1) <> "S" Then

            ' GSTRate is used only as the divisor that splits the premium, with 1, 2, 4, 12 and 12
            ' for indexes 3 to 7.
            GSTRate = 1

            If PlanCode = "815" Then
                TAAdd = 2
            Else
                TAAdd = 3
            End If


            ' The rate per 1000 is cut by TAAdd percent and then by DisRate, and scaled by SA. For
            ' example, TPrate 50, TAAdd 3, DisRate 2 and SA 200000 give (50 - 1.5 - 2) * 200 =
            ' 9300, and index 3 gets 9300.
            Pw = (TPrate - (TPrate * TAAdd / 100) - DisRate) * SA / 1000


            ' The age extra is added after the TAAdd and DisRate cuts, at txtAgeExtraRate per 1000
            ' SA. It is skipped when the box is unchecked, empty or non-numeric.
            If CBageExtraPrm.Checked = True Then
                If txtAgeExtraRate.Text <> "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        Pw = Pw + ((SA * Val(txtAgeExtraRate.Text)) / 1000)
                    End If
                End If
            End If

            ' Round with one argument rounds halves to the even neighbour, so 2.5 becomes 2 and
            ' 3.5 becomes 4.
            Pw = Round(Pw / GSTRate)
            D1(3, 0).Value = Pw

            GSTRate = 2

            If PlanCode = "815" Then
                TAAdd = 1
            Else
                TAAdd = 1.5
            End If

            ' With TAAdd 1.5 and the same example, (50 - 0.75 - 2) * 200 = 9450, which halves to
            ' 4725 for index 4.
            Pw = (TPrate - (TPrate * TAAdd / 100) - DisRate) * SA / 1000


            If CBageExtraPrm.Checked = True Then
                If txtAgeExtraRate.Text <> "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        Pw = Pw + ((SA * Val(txtAgeExtraRate.Text)) / 1000)
                    End If
                End If

            End If

            Pw = Round(Pw / GSTRate)
            D1(4, 0).Value = Pw

            ' Indexes 5 and 6 use TAAdd 0, so only DisRate reduces the rate before dividing by 4
            ' or 12.
            GSTRate = 4
            TAAdd = 0
            Pw = (TPrate - (TPrate * TAAdd / 100) - DisRate) * SA / 1000

            If CBageExtraPrm.Checked = True Then
                If txtAgeExtraRate.Text <> "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        Pw = Pw + ((SA * Val(txtAgeExtraRate.Text)) / 1000)
                    End If
                End If
            End If

            Pw = Round(Pw / GSTRate)
            D1(5, 0).Value = Pw

            GSTRate = 12
            TAAdd = 0
            Pw = (TPrate - (TPrate * TAAdd / 100) - DisRate) * SA / 1000

            If CBageExtraPrm.Checked = True Then
                If txtAgeExtraRate.Text <> "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        Pw = Pw + ((SA * Val(txtAgeExtraRate.Text)) / 1000)
                    End If
                End If
            End If

            Pw = Round(Pw / GSTRate)
            D1(6, 0).Value = Pw

            GSTRate = 12
            ' A negative TAAdd raises the rate by 5 percent. In the example, (50 + 2.5 - 2) * 200
            ' = 10100, and 10100 / 12 rounds to 842 for index 7.
            TAAdd = -5
            Pw = (TPrate - (TPrate * TAAdd / 100) - DisRate) * SA / 1000

            If CBageExtraPrm.Checked = True Then
                If txtAgeExtraRate.Text <> "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        Pw = Pw + ((SA * Val(txtAgeExtraRate.Text)) / 1000)
                    End If
                End If
            End If

            Pw = Round(Pw / GSTRate)
            D1(7, 0).Value = Pw
            D1(8, 0).Value = 0
            dototals()

        Else

            ' In the "S" path the base premium is the full rate times SA, with DisRate and TAAdd
            ' both forced to 0. PremFactor, set only for plan 817, is then subtracted.
            Dim PremFactor As Double = 0

            ' PremFactor bands are per 1000 SA. For example, SA 150000 gives 150 * 18 = 2700. An
            ' SA in a gap, such as 97000 or 296000, matches no band and leaves PremFactor 0.
            If PlanCode = "817" Then
                If SA >= 50000 And SA <= 95000 Then
                    PremFactor = SA / 1000 * 0
                End If
                If SA >= 100000 And SA <= 195000 Then
                    PremFactor = SA / 1000 * 18
                End If
                If SA >= 200000 And SA <= 295000 Then
                    PremFactor = SA / 1000 * 25
                End If
                If SA >= 300000 And SA <= 9999995000.0 Then
                    PremFactor = SA / 1000 * 30
                End If
            End If

            DisRate = 0
            TAAdd = 0

            Pw = (TPrate - (TPrate * TAAdd / 100) - DisRate) * SA / 1000

            Pw = Round(Pw / 1)

            D1(3, 0).Value = 0

            D1(4, 0).Value = 0

            D1(5, 0).Value = 0

            D1(6, 0).Value = 0

            D1(7, 0).Value = 0

            ' Only index 8 carries the "S"-mode base premium; indexes 3 to 7 were just set to 0.
            D1(8, 0).Value = (Pw - PremFactor)

            dototals()

        End If

        ' The row-1 cover is reset before it is read, so OutIllness starts at 0 and the zero check
        ' further down takes its cover from txtSA on this call.
        D1(2, 1).Value = 0


        ' Plans 48 and 048 in "S" mode have the row-1 flag cleared, which sends them to the
        ' zeroing branch below.
        If txtPlanCode.Text = "48" Or txtPlanCode.Text = "048" Then
            If (Mid(ComboMode.Text, 1, 1) = "S") Then
                D1(0, 1).Value = False
            End If
        End If

        Dim OutIllness As Double
        OutIllness = D1(2, 1).Value

        ' If either age box is below 18, the row-1 flag is cleared whatever the plan, before the
        ' plan-91 split.
        If Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) < 18 Then D1(0, 1).Value = False

        ' Plans 91 and 091 skip all rider pricing and go to the final Else, which fills row 1 with
        ' a cover but no premiums.
        If Not (txtPlanCode.Text = "91" Or txtPlanCode.Text = "091") Then
            ' Each disqualifying case zeroes the cover and indexes 3 to 7 of row 1 but leaves the
            ' flag as it was.
            If (D1(0, 1).Value = False) Then
                OutIllness = 0
                D1(2, 1).Value = 0
                D1(3, 1).Value = 0
                D1(4, 1).Value = 0
                D1(5, 1).Value = 0
                D1(6, 1).Value = 0
                D1(7, 1).Value = 0
                dototals()
            Else

                If Mid(pMode, 1, 1) = "S" Then
                    OutIllness = 0
                    D1(2, 1).Value = 0
                    D1(3, 1).Value = 0
                    D1(4, 1).Value = 0
                    D1(5, 1).Value = 0
                    D1(6, 1).Value = 0
                    D1(7, 1).Value = 0
                    dototals()
                ElseIf (Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 60) Then
                    OutIllness = 0
                    D1(2, 1).Value = 0
                    D1(3, 1).Value = 0
                    D1(4, 1).Value = 0
                    D1(5, 1).Value = 0
                    D1(6, 1).Value = 0
                    D1(7, 1).Value = 0
                    dototals()
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    OutIllness = 0
                    D1(2, 1).Value = 0
                    D1(3, 1).Value = 0
                    D1(4, 1).Value = 0
                    D1(5, 1).Value = 0
                    D1(6, 1).Value = 0
                    D1(7, 1).Value = 0
                    dototals()
                ElseIf (D1(0, 1).Value = True) Then

                    ' A DBNull cover is turned into 0 first, so the Val checks below never see
                    ' DBNull.
                    If IsDBNull(D1(2, 1).Value) Then D1(2, 1).Value = 0

                    If Val(D1(2, 1).Value) = 0 Then

                        ' The cover defaults to the base sum assured, capped at 5000000.
                        OutIllness = Val(txtSA.Text)

                        If OutIllness > 5000000 Then OutIllness = 5000000


                        ' Val turns both "89" and "089" into 89, so both codes take the 0.002 rate
                        ' branch; all other plans use 0.001.
                        If Val(PlanCode) <> "89" Then

                            D1(2, 1).Value = OutIllness

                            ' The rate is per unit of cover, divided by 2, 4 or 12 like the base
                            ' premiums. For example, 600000 at 0.001 gives 600, 300, 150, 50 and
                            ' 50.
                            D1(3, 1).Value = Round(OutIllness * 0.001)
                            D1(4, 1).Value = Round(OutIllness * 0.001 / 2)
                            D1(5, 1).Value = Round(OutIllness * 0.001 / 4)
                            D1(6, 1).Value = Round(OutIllness * 0.001 / 12)
                            D1(7, 1).Value = Round(OutIllness * 0.001 / 12)


                            dototals()

                        Else

                            D1(2, 1).Value = OutIllness
                            ' At the doubled rate, 600000 gives 1200, 600, 300, 100 and 100.
                            D1(3, 1).Value = Round(OutIllness * 0.002)
                            D1(4, 1).Value = Round(OutIllness * 0.002 / 2)
                            D1(5, 1).Value = Round(OutIllness * 0.002 / 4)
                            D1(6, 1).Value = Round(OutIllness * 0.002 / 12)
                            D1(7, 1).Value = Round(OutIllness * 0.002 / 12)


                            dototals()

                        End If

                    ElseIf Val(D1(2, 1).Value) >= Val(txtSA.Text) Then

                        ' A cover at or above the base sum assured is brought back to it, and the
                        ' 5000000 cap still applies.
                        OutIllness = Val(txtSA.Text)

                        If OutIllness > 5000000 Then OutIllness = 5000000

                        If Val(PlanCode) <> "89" Then


                            D1(2, 1).Value = OutIllness

                            D1(3, 1).Value = Round(OutIllness * 0.001)
                            D1(4, 1).Value = Round(OutIllness * 0.001 / 2)
                            D1(5, 1).Value = Round(OutIllness * 0.001 / 4)
                            D1(6, 1).Value = Round(OutIllness * 0.001 / 12)
                            D1(7, 1).Value = Round(OutIllness * 0.001 / 12)

                            dototals()

                        Else

                            D1(2, 1).Value = OutIllness
                            D1(3, 1).Value = Round(OutIllness * 0.002)
                            D1(4, 1).Value = Round(OutIllness * 0.002 / 2)
                            D1(5, 1).Value = Round(OutIllness * 0.002 / 4)
                            D1(6, 1).Value = Round(OutIllness * 0.002 / 12)
                            D1(7, 1).Value = Round(OutIllness * 0.002 / 12)

                            dototals()

                        End If
                    ElseIf (Val(D1(2, 1).Value) > 0) And (Val(D1(2, 1).Value) < Val(txtSA.Text)) Then

                        ' A smaller cover is capped, zeroed below 25000, and cut down to a
                        ' multiple of 5000. For example, 123456 loses 3456 to become 120000, which
                        ' gives 120, 60, 30, 10 and 10 at the 0.001 rate.
                        OutIllness = Val(D1(2, 1).Value)

                        If OutIllness > 5000000 Then OutIllness = 5000000

                        If OutIllness < 25000 Then OutIllness = 0

                        If OutIllness Mod 5000 > 0 Then OutIllness = OutIllness - OutIllness Mod 5000

                        If Val(PlanCode) <> "89" Then

                            D1(2, 1).Value = OutIllness

                            D1(3, 1).Value = Round(OutIllness * 0.001)
                            D1(4, 1).Value = Round(OutIllness * 0.001 / 2)
                            D1(5, 1).Value = Round(OutIllness * 0.001 / 4)
                            D1(6, 1).Value = Round(OutIllness * 0.001 / 12)
                            D1(7, 1).Value = Round(OutIllness * 0.001 / 12)

                            dototals()

                        Else

                            D1(2, 1).Value = OutIllness

                            D1(3, 1).Value = Round(OutIllness * 0.002)
                            D1(4, 1).Value = Round(OutIllness * 0.002 / 2)
                            D1(5, 1).Value = Round(OutIllness * 0.002 / 4)
                            D1(6, 1).Value = Round(OutIllness * 0.002 / 12)
                            D1(7, 1).Value = Round(OutIllness * 0.002 / 12)


                            dototals()

                        End If

                    End If

                End If

            End If


            ' Plan 103 has rows 2 to 4 switched off. Plans 89 and 089 get the same reset without a
            ' dototals call.
            If PlanCode = "103" Then
                D1(0, 2).Value = False
                D1(0, 3).Value = False
                D1(0, 4).Value = False
                D1(2, 2).Value = 0
                D1(2, 3).Value = 0
                D1(2, 4).Value = 0
                dototals()

            ElseIf (PlanCode = "089" Or PlanCode = "89") Then
                D1(0, 2).Value = False
                D1(0, 3).Value = False
                D1(0, 4).Value = False
                D1(2, 2).Value = 0
                D1(2, 3).Value = 0
                D1(2, 4).Value = 0

            ElseIf Not (PlanCode = "091" Or PlanCode = "91") Then

                Dim TRiders As Double = D1(2, 1).Value

                ' Row 2 is zeroed when its flag is off, when txtNBD is under 18, when txtLBD is
                ' over 60, or when the base sum assured is under 100000. Only the last three cases
                ' also clear the flag.
                If D1(0, 2).Value = False Then
                    D1(2, 2).Value = 0
                    D1(3, 2).Value = 0
                    D1(4, 2).Value = 0
                    D1(5, 2).Value = 0
                    D1(6, 2).Value = 0
                    D1(7, 2).Value = 0
                    D1(8, 2).Value = 0
                    TRiders = 0
                    dototals()
                ElseIf (Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) > 60) Then
                    D1(0, 2).Value = False
                    D1(2, 2).Value = 0
                    D1(3, 2).Value = 0
                    D1(4, 2).Value = 0
                    D1(5, 2).Value = 0
                    D1(6, 2).Value = 0
                    D1(7, 2).Value = 0
                    D1(8, 2).Value = 0
                    TRiders = 0
                    dototals()
                ElseIf (Val(txtSA.Text) < 100000) Then
                    D1(0, 2).Value = False
                    D1(2, 2).Value = 0
                    D1(3, 2).Value = 0
                    D1(4, 2).Value = 0
                    D1(5, 2).Value = 0
                    D1(6, 2).Value = 0
                    D1(7, 2).Value = 0
                    D1(8, 2).Value = 0
                    TRiders = 0
                    dototals()
                ElseIf Not (PlanCode = "133" Or PlanCode = "88" Or PlanCode = "088" Or PlanCode = "91" Or PlanCode = "091") Then


                    ' caltermriderRate is called before TRiderRate is read in the branches below.
                    caltermriderRate()

                    If PlanCode = "91" Or PlanCode = "091" Or
                   PlanCode = "88" Or PlanCode = "088" Or PlanCode = "133" Then
                        TRiders = 0
                        D1(0, 2).Value = False
                        D1(2, 2).Value = 0
                        D1(3, 2).Value = 0
                        D1(4, 2).Value = 0
                        D1(5, 2).Value = 0
                        D1(6, 2).Value = 0
                        D1(7, 2).Value = 0
                        dototals()

                    Else

                        If D1(0, 2).Value = False Then
                            TRiders = 0
                            D1(2, 2).Value = 0
                            D1(3, 2).Value = 0
                            D1(4, 2).Value = 0
                            D1(5, 2).Value = 0
                            D1(6, 2).Value = 0
                            D1(7, 2).Value = 0
                            D1(8, 2).Value = 0
                            dototals()

                        ElseIf (Val(txtSA.Text) < 100000) Then
                            TRiders = 0
                            D1(2, 2).Value = 0
                            D1(3, 2).Value = 0
                            D1(4, 2).Value = 0
                            D1(5, 2).Value = 0
                            D1(6, 2).Value = 0
                            D1(7, 2).Value = 0
                            dototals()

                        Else


                            ' The row-2 cover also needs a txtNBD age from 18 to 50, with age plus
                            ' policy term at most 60. For example, age 40 with term 25 gives 65,
                            ' which zeroes the row but keeps its flag set.
                            If (Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50) Then
                                TRiders = 0
                                D1(2, 2).Value = 0
                                D1(3, 2).Value = 0
                                D1(4, 2).Value = 0
                                D1(5, 2).Value = 0
                                D1(6, 2).Value = 0
                                D1(7, 2).Value = 0
                                dototals()

                            ElseIf (Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60) Then
                                TRiders = 0
                                D1(2, 2).Value = 0
                                D1(3, 2).Value = 0
                                D1(4, 2).Value = 0
                                D1(5, 2).Value = 0
                                D1(6, 2).Value = 0
                                D1(7, 2).Value = 0
                                dototals()

                            ElseIf (Mid(ComboMode.Text, 1, 1) = "S") And
                        (Val(ComboPolTerm.Text) >= 5) And (Val(ComboPolTerm.Text) <= 35) Then

                                If (D1(0, 2).Value = True) Then

                                    If IsDBNull(D1(2, 2).Value) Then D1(2, 2).Value = 0

                                    If Val(D1(2, 2).Value) = 0 Then
                                        ' The cover is capped at 2500000 and rounded down to a
                                        ' multiple of 25000. For example, SA 3000000 becomes
                                        ' 2500000, and 130000 becomes 125000.
                                        TRiders = Val(txtSA.Text)
                                        If TRiders > 2500000 Then TRiders = 2500000
                                        TRiders = TRiders - (TRiders Mod 25000)
                                        D1(2, 2).Value = TRiders
                                        D1(8, 2).Value = Round(TRiders * TRiderRate / 1000)
                                    ElseIf Val(D1(2, 2).Value) >= Val(txtSA.Text) Then
                                        TRiders = Val(txtSA.Text)
                                        If TRiders > 2500000 Then TRiders = 2500000
                                        TRiders = TRiders - (TRiders Mod 25000)
                                        D1(2, 2).Value = TRiders
                                        D1(8, 2).Value = Round(TRiders * TRiderRate / 1000)
                                    ElseIf (Val(D1(2, 2).Value) > 0) And (Val(D1(2, 2).Value) < Val(txtSA.Text)) Then
                                        ' An entered cover below 100000 becomes 0 before rounding,
                                        ' so 90000 gives no rider premium.
                                        TRiders = Val(D1(2, 2).Value)
                                        If TRiders > 2500000 Then TRiders = 2500000
                                        If TRiders < 100000 Then TRiders = 0

                                        TRiders = TRiders - (TRiders Mod 25000)
                                        D1(2, 2).Value = TRiders
                                        D1(8, 2).Value = Round(TRiders * TRiderRate / 1000)
                                    End If

                                End If

                            ElseIf (D1(0, 2).Value = True) And
                        (Val(ComboPolTerm.Text) >= 10) And (Val(ComboPolTerm.Text) <= 35) Then


                                If IsDBNull(D1(2, 2).Value) Then D1(2, 2).Value = 0

                                If Val(D1(2, 2).Value) = 0 Then
                                    TRiders = Val(txtSA.Text)
                                    If TRiders > 2500000 Then TRiders = 2500000

                                    TRiders = TRiders - (TRiders Mod 25000)
                                    D1(2, 2).Value = TRiders
                                    D1(3, 2).Value = Round(TRiders * TRiderRate / 1000)
                                    D1(4, 2).Value = Round(TRiders * TRiderRate / 2000)
                                    D1(5, 2).Value = Round(TRiders * TRiderRate / 4000)
                                    D1(6, 2).Value = Round(TRiders * TRiderRate / 12000)
                                    D1(7, 2).Value = Round(TRiders * TRiderRate / 12000)
                                    dototals()
                                ElseIf Val(D1(2, 2).Value) >= Val(txtSA.Text) Then
                                    TRiders = Val(txtSA.Text)
                                    If TRiders > 2500000 Then TRiders = 2500000

                                    TRiders = TRiders - (TRiders Mod 25000)
                                    D1(2, 2).Value = TRiders
                                    D1(3, 2).Value = Round(TRiders * TRiderRate / 1000)
                                    D1(4, 2).Value = Round(TRiders * TRiderRate / 2000)
                                    D1(5, 2).Value = Round(TRiders * TRiderRate / 4000)
                                    D1(6, 2).Value = Round(TRiders * TRiderRate / 12000)
                                    D1(7, 2).Value = Round(TRiders * TRiderRate / 12000)
                                    dototals()
                                ElseIf (Val(D1(2, 2).Value) > 0) And (Val(D1(2, 2).Value) <= Val(txtSA.Text)) Then
                                    TRiders = Val(D1(2, 2).Value)
                                    If TRiders > 2500000 Then TRiders = 2500000
                                    ' Flooring at 100000 before rounding to 25000 means any
                                    ' accepted cover is at least 100000.
                                    If TRiders < 100000 Then TRiders = 0
                                    TRiders = TRiders - (TRiders Mod 25000)
                                    D1(2, 2).Value = TRiders
                                    D1(3, 2).Value = Round(TRiders * TRiderRate / 1000)
                                    D1(4, 2).Value = Round(TRiders * TRiderRate / 2000)
                                    D1(5, 2).Value = Round(TRiders * TRiderRate / 4000)
                                    D1(6, 2).Value = Round(TRiders * TRiderRate / 12000)
                                    D1(7, 2).Value = Round(TRiders * TRiderRate / 12000)
                                    dototals()
                                End If

                            End If
                        End If

                    End If

                Else
                    ' Plans 133, 88 and 088 reach this branch, so their row-2 flag is cleared and
                    ' the row zeroed.
                    D1(0, 2).Value = False
                    D1(2, 2).Value = 0
                    D1(3, 2).Value = 0
                    D1(4, 2).Value = 0
                    D1(5, 2).Value = 0
                    D1(6, 2).Value = 0
                    D1(7, 2).Value = 0
                    TRiders = 0
                    dototals()
                End If


                '///////////////// Cir Calculation
                If Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) < 18 Then
                    D1(0, 3).Value = False
                End If

                ' calcirRate is called before cirRATE is read. Each call to this method lowers
                ' cirRATE in place in the "S" branches, so the rate must be set again by this call
                ' every time.
                calcirRate()

                ' DBNull in the row-3 cover is read as 0 for the local copy.
                Dim cirRidersSA As Double = If(IsDBNull(D1(2, 3).Value), 0, D1(2, 3).Value)
                If (PlanCode = "91" Or PlanCode = "091") Then
                    cirRidersSA = 0
                    D1(0, 3).Value = False
                    D1(2, 3).Value = 0
                    D1(3, 3).Value = 0
                    D1(4, 3).Value = 0
                    D1(5, 3).Value = 0
                    D1(6, 3).Value = 0
                    D1(7, 3).Value = 0
                    dototals()


                ElseIf (D1(0, 3).Value = False) Then
                    cirRidersSA = 0
                    D1(2, 3).Value = 0
                    D1(3, 3).Value = 0
                    D1(4, 3).Value = 0
                    D1(5, 3).Value = 0
                    D1(6, 3).Value = 0
                    D1(7, 3).Value = 0
                    D1(8, 3).Value = 0
                    dototals()

                ElseIf (Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Or
                Val(txtNBD.Text) + Val(ComboPolTerm.Text) > 60) Then
                    cirRidersSA = 0
                    D1(0, 3).Value = False
                    D1(2, 3).Value = 0
                    D1(3, 3).Value = 0
                    D1(4, 3).Value = 0
                    D1(5, 3).Value = 0
                    D1(6, 3).Value = 0
                    D1(7, 3).Value = 0
                    dototals()

                ElseIf (Mid(ComboMode.Text, 1, 1) = "S") And
                (Val(ComboPolTerm.Text) >= 10) And (Val(ComboPolTerm.Text) <= 35) Then

                    If (D1(0, 3).Value = True) Then

                        If IsDBNull(D1(2, 3).Value) Then D1(2, 3).Value = 0

                        If Val(D1(2, 3).Value) = 0 Then
                            ' The cover is capped at 500000 and rounded down to a multiple of
                            ' 10000. For example, 345678 becomes 340000.
                            cirRidersSA = Val(txtSA.Text)
                            If cirRidersSA > 500000 Then cirRidersSA = 500000
                            cirRidersSA = cirRidersSA - (cirRidersSA Mod 10000)
                            D1(2, 3).Value = cirRidersSA

                            ' The per-1000 rate is cut by 0.25 for covers from 100000 to 199999
                            ' and by 0.5 from 200000 up. For example, cirRATE 4 with cover 300000
                            ' gives 3.5 and a premium of 1050. Below 100000, DisRate keeps the 0
                            ' set in the "S" base path.
                            If cirRidersSA > 99999 And cirRidersSA < 200000 Then
                                DisRate = 0.25
                            ElseIf cirRidersSA > 199999 Then
                                DisRate = 0.5
                            End If

                            cirRATE = cirRATE - DisRate

                            D1(3, 3).Value = 0
                            D1(4, 3).Value = 0
                            D1(5, 3).Value = 0
                            D1(6, 3).Value = 0
                            D1(7, 3).Value = 0
                            D1(8, 3).Value = Round(cirRidersSA * cirRATE / 1000)


                        ElseIf Val(D1(2, 3).Value) >= Val(txtSA.Text) Then


                            cirRidersSA = Val(txtSA.Text)
                            If cirRidersSA > 500000 Then cirRidersSA = 500000
                            cirRidersSA = cirRidersSA - (cirRidersSA Mod 10000)
                            D1(2, 3).Value = cirRidersSA


                            If cirRidersSA > 99999 And cirRidersSA < 200000 Then
                                DisRate = 0.25
                            ElseIf cirRidersSA > 199999 Then
                                DisRate = 0.5
                            End If

                            cirRATE = cirRATE - DisRate

                            D1(3, 3).Value = 0
                            D1(4, 3).Value = 0
                            D1(5, 3).Value = 0
                            D1(6, 3).Value = 0
                            D1(7, 3).Value = 0
                            D1(8, 3).Value = Round(cirRidersSA * cirRATE / 1000)


                        ElseIf ((Val(D1(2, 3).Value) > 0) And (Val(D1(2, 3).Value) < Val(txtSA.Text))) Then

                            cirRidersSA = Val(D1(2, 3).Value)
                            If cirRidersSA > 500000 Then cirRidersSA = 500000
                            ' Here the 100000 floor is applied before rounding, unlike the non-"S"
                            ' branch below, where the 50000 floor comes after rounding. For
                            ' example, 57000 gives 0 here but 50000 there.
                            If cirRidersSA < 100000 Then cirRidersSA = 0
                            cirRidersSA = cirRidersSA - (cirRidersSA Mod 10000)


                            D1(2, 3).Value = cirRidersSA

                            If cirRidersSA > 99999 And cirRidersSA < 200000 Then
                                DisRate = 0.25
                            ElseIf cirRidersSA > 199999 Then
                                DisRate = 0.5
                            End If

                            cirRATE = cirRATE - DisRate

                            D1(3, 3).Value = 0
                            D1(4, 3).Value = 0
                            D1(5, 3).Value = 0
                            D1(6, 3).Value = 0
                            D1(7, 3).Value = 0
                            D1(8, 3).Value = Round(cirRidersSA * cirRATE / 1000)

                        End If

                    End If

                ElseIf (D1(0, 3).Value = True) And
                (Val(ComboPolTerm.Text) >= 10) And (Val(ComboPolTerm.Text) <= 35) Then


                    If IsDBNull(D1(2, 3).Value) Then D1(2, 3).Value = 0


                    If Val(D1(2, 3).Value) = 0 Then

                        cirRidersSA = Val(txtSA.Text)
                        If cirRidersSA > 500000 Then cirRidersSA = 500000
                        If cirRidersSA Mod 10000 > 0 Then cirRidersSA = cirRidersSA - (cirRidersSA Mod 10000)
                        D1(2, 3).Value = cirRidersSA
                        ' Outside "S" mode each index has its own loading on cirRATE: 98 percent
                        ' for index 3, 99 percent halved for index 4, the plain rate over 4 and
                        ' 12, and 105 percent over 12. For example, cirRATE 10 on 200000 gives
                        ' 1960, 990, 500, 167 and 175.
                        D1(3, 3).Value = Round(cirRidersSA * (cirRATE - (cirRATE * (2) / 100)) / 1000)
                        D1(4, 3).Value = Round(cirRidersSA * (cirRATE - (cirRATE * (1) / 100)) / 2000)
                        D1(5, 3).Value = Round(cirRidersSA * (cirRATE) / 4000)
                        D1(6, 3).Value = Round(cirRidersSA * (cirRATE) / 12000)
                        D1(7, 3).Value = Round(cirRidersSA * (cirRATE + (cirRATE * (5) / 100)) / 12000)


                        dototals()

                    ElseIf Val(D1(2, 3).Value) >= Val(txtSA.Text) Then


                        cirRidersSA = Val(txtSA.Text)
                        If cirRidersSA > 500000 Then cirRidersSA = 500000
                        If cirRidersSA Mod 10000 > 0 Then cirRidersSA = cirRidersSA - (cirRidersSA Mod 10000)
                        D1(2, 3).Value = cirRidersSA
                        D1(3, 3).Value = Round(cirRidersSA * (cirRATE - (cirRATE * (2) / 100)) / 1000)
                        D1(4, 3).Value = Round(cirRidersSA * (cirRATE - (cirRATE * (1) / 100)) / 2000)
                        D1(5, 3).Value = Round(cirRidersSA * (cirRATE) / 4000)
                        D1(6, 3).Value = Round(cirRidersSA * (cirRATE) / 12000)
                        D1(7, 3).Value = Round(cirRidersSA * (cirRATE + (cirRATE * (5) / 100)) / 12000)

                        dototals()

                    ElseIf (Val(D1(2, 3).Value) > 0) And (Val(D1(2, 3).Value) < Val(txtSA.Text)) Then

                        cirRidersSA = Val(D1(2, 3).Value)
                        If cirRidersSA > 500000 Then cirRidersSA = 500000

                        If cirRidersSA Mod 10000 > 0 Then cirRidersSA = cirRidersSA - (cirRidersSA Mod 10000)

                        ' The 50000 floor comes after rounding to 10000.
                        If cirRidersSA < 50000 Then cirRidersSA = 0

                        D1(2, 3).Value = cirRidersSA

                        D1(3, 3).Value = Round(cirRidersSA * (cirRATE - (cirRATE * (2) / 100)) / 1000)
                        D1(4, 3).Value = Round(cirRidersSA * (cirRATE - (cirRATE * (1) / 100)) / 2000)
                        D1(5, 3).Value = Round(cirRidersSA * (cirRATE) / 4000)
                        D1(6, 3).Value = Round(cirRidersSA * (cirRATE) / 12000)
                        D1(7, 3).Value = Round(cirRidersSA * (cirRATE + (cirRATE * (5) / 100)) / 12000)

                        dototals()

                    End If

                End If


                ' Plans 48 and 048 in "S" mode have row 4 cleared here, but the flag only decides
                ' the rows that follow.
                If PlanCode = "48" Or PlanCode = "048" Then
                    If (Mid(ComboMode.Text, 1, 1) = "S") Then
                        cirRidersSA = 0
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

                ' calPWBRate is called before PWBRate is read by the row-4 formulas at the end.
                calPWBRate()

                If (PlanCode = "91" Or PlanCode = "091") Then
                    cirRidersSA = 0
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


                ' Plans 88, 133 and 088 lose row 4. PWBRate is also set to 0 for them below, so
                ' the recomputed amounts come out as 0.
                If (PlanCode = "88" Or PlanCode = "133" Or PlanCode = "088") Then
                    D1(0, 4).Value = False
                    D1(2, 4).Value = 0
                    D1(3, 4).Value = 0
                    D1(4, 4).Value = 0
                    D1(5, 4).Value = 0
                    D1(6, 4).Value = 0
                    D1(7, 4).Value = 0
                    dototals()
                End If


                ' Row 4 depends on row 3: when the row-3 flag is off, the row-4 flag is cleared
                ' and PWBRate becomes 0, so every row-4 amount computes to 0.
                If D1(0, 3).Value = False Then
                    D1(0, 4).Value = False
                    PWBRate = 0
                End If

                If PlanCode = "88" Or
            PlanCode = "088" Or PlanCode = "133" Then
                    PWBRate = 0
                End If

                ' Each row-4 amount is PWBRate percent of the sum of rows 0 to 2 at the same
                ' index; row 3 is not included. For example, 9300 + 600 + 0 at PWBRate 2 gives
                ' 198.
                Dim TSA As Double = Val(D1(3, 0).Value) + Val(D1(3, 1).Value) + Val(D1(3, 2).Value)

                ' These writes run after rows 0 to 2 are final, so row 4 reflects their values
                ' from this call.
                D1(3, 4).Value = Round(TSA * PWBRate / 100)

                TSA = Val(D1(4, 0).Value) + Val(D1(4, 1).Value) + Val(D1(4, 2).Value)

                D1(4, 4).Value = Round(TSA * PWBRate / 100)

                TSA = Val(D1(5, 0).Value) + Val(D1(5, 1).Value) + Val(D1(5, 2).Value)

                D1(5, 4).Value = Round(TSA * PWBRate / 100)

                TSA = Val(D1(6, 0).Value) + Val(D1(6, 1).Value) + Val(D1(6, 2).Value)

                D1(6, 4).Value = Round(TSA * PWBRate / 100)

                TSA = Val(D1(7, 0).Value) + Val(D1(7, 1).Value) + Val(D1(7, 2).Value)

                D1(7, 4).Value = Round(TSA * PWBRate / 100)

                dototals()

            Else
                D1(0, 2).Value = False
                D1(0, 3).Value = False
                D1(0, 4).Value = False

                D1(2, 2).Value = 0
                D1(2, 3).Value = 0
                D1(2, 4).Value = 0
            End If

        Else

            ' Plans 91 and 091 always get the row-1 flag set and a cover equal to the base sum
            ' assured, capped at 750000, with every row-1 premium at 0 and rows 2 to 4 flagged
            ' off.
            D1(0, 1).Value = True

            OutIllness = Val(txtSA.Text)

            If OutIllness > 750000 Then OutIllness = 750000

            D1(2, 1).Value = OutIllness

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


        ' Plans 815 and 817 turn on and check SerTax and enable ComboSetOption after all amounts
        ' have been written.
        If PlanCode = "815" Or PlanCode = "817" Then
            SerTax.Enabled = True
            ComboSetOption.Enabled = True
            SerTax.Checked = True
        End If


    End Sub

End Class
