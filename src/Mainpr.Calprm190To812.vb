' Computes a premium for one plan code per routine and writes it to txtPrm, after forcing txtSA
' into that plan's allowed range and step so the form shows the sum assured that was actually
' priced. Each routine reads the term, premium-paying term and mode from the combos, gets a rate
' into the shared TPrate field, and applies a percentage mode factor and a per-thousand
' sum-assured reduction: (TPrate − TPrate × fac_modal / 100 − sadis) × SA / 1000, divided by
' instalments per year and rounded. Some routines then call a grid or maturity routine, which runs
' only after txtPrm holds the new premium. The OleDb import serves Calprm809's direct rate query.
Imports System.Data.OleDb

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when both term combos have text; otherwise it returns and leaves every field
    ''' untouched.
    ''' </summary>
    Private Sub Calprm190()

        If ComboPolTerm.Text <> "" Then
            If ComboPPT.Text <> "" Then

                Dim plancode, mode, pptex As String
                Dim pt, ppt, age As Integer
                Dim sumass As Double
                Dim ppay As Integer
                Dim prem, fac_modal, sbp, sadis As Double

                plancode = txtPlanCode.Text
                ' Implicit String-to-Integer conversion, so text that is not a number raises
                ' InvalidCastException here.
                pt = ComboPolTerm.Text
                ppt = ComboPPT.Text
                mode = ComboMode.Text

                age = 0
                If plancode = "190" Then
                    If Val(txtSA.Text) < 2500000.0# Then
                        txtSA.Text = "2500000"
                    End If
                End If

                ' Rounds the sum assured down to a whole 100,000, e.g. 2,650,000 − 50,000 =
                ' 2,600,000, and writes it back so the shown value matches the priced one.
                txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 100000
                sumass = Val(txtSA.Text)

                prem = 0
                age = CInt(Val(txtNBD.Text))
                pptex = ""
                ' When the two terms are equal, FindTP_rate gets pt in both term positions.
                If pt <> ppt Then
                    FindTP_rate(plancode, pt, ppt, age)
                Else
                    FindTP_rate(plancode, pt, pt, age)
                End If


                ppay = 0
                ' The first letter of the mode decides instalments per year: Y and S pay once, H
                ' twice.
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    ppay = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    ppay = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    ppay = 2
                End If

                ' Reads txtPrm before it is overwritten at the end, so this figure is based on the
                ' premium left from the previous calculation, multiplied up to a yearly amount.
                sbp = Val(txtPrm.Text) * ppay
                fac_modal = 0
                If Mid(ComboMode.Text, 1, 1) <> "Y" Then
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        ' A negative factor raises the rate: for H mode, TPrate − TPrate × (−2) /
                        ' 100 adds 2%, e.g. a rate of 40 becomes 40.8.
                        fac_modal = -2
                    Else
                        fac_modal = 0
                    End If
                Else
                    fac_modal = 0
                End If

                sadis = 0
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    ' Only S mode with the earlier yearly premium at or above 10,000,000 gets a
                    ' 0.5 per-thousand reduction.
                    If sbp >= 10000000.0# Then
                        sadis = 0.5
                    End If

                End If

                ' TPrate is read here, after the FindTP_rate call above. Example: rate 40, H mode,
                ' SA 2,500,000 gives (40.8 − 0) × 2,500 = 102,000, which is then halved to 51,000
                ' per instalment.
                prem = ((TPrate - TPrate * fac_modal / 100.0# - sadis) * sumass) / 1000.0#
                prem = Math.Round(prem / ppay)

                txtPrm.Text = prem

                FILLGRID190()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Unlike Calprm190 it does not check for blank combos, and it keeps txtSA between 50,000 and
    ''' 2,500,000 without rounding it to a step.
    ''' </summary>
    Private Sub CalPrm192()

        Dim plancode, mode As String
        Dim pt, ppt, age As Integer
        Dim sumass As Double
        Dim ppay As Integer
        Dim prem, fac_modal, sadis As Double


        plancode = txtPlanCode.Text
        pt = ComboPolTerm.Text
        ppt = ComboPPT.Text
        mode = ComboMode.Text

        age = 0

        If plancode = "192" Then
            If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
            If Val(txtSA.Text) > 2500000 Then txtSA.Text = "2500000"

        End If

        sumass = Val(txtSA.Text)

        prem = 0
        If plancode = "192" Then
            age = CInt(Val(txtNBD.Text))

        End If

        ' The policy term is passed in both term positions; the premium-paying term is read but
        ' not used for the rate.
        FindTP_rate(plancode, pt, pt, age)

        ' Priced as one payment per year whatever the mode combo shows, with no mode factor.
        ppay = 1

        fac_modal = 0
        sadis = 0

        ' Reduction bands: below 100,000 nothing, 100,000 up to 499,999 takes 2, and 500,000 or
        ' more takes 4 per thousand; e.g. SA 300,000 at rate 60 gives (60 − 2) × 300 = 17,400.
        If sumass >= 100000 And sumass < 500000 Then
            sadis = 2
        ElseIf sumass >= 500000 Then
            sadis = 4
        End If

        prem = ((TPrate - TPrate * fac_modal / 100 - sadis) * sumass) / 1000
        prem = Math.Round(prem / ppay)
        txtPrm.Text = prem
        ' Runs after txtPrm is set, then shows the extra premium field labelled as adding survival
        ' benefits.
        Calmaturityamount192()
        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True


        LblSubsPrm.ForeColor = Color.White
        LblSubsPrm.Text = "+ Survival Benefits"
    End Sub

    Private Sub Calprm41()

        Dim plancode, mode As String
        Dim pt, ppt, age As Integer
        Dim sumass As Double
        Dim ppay As Integer
        Dim prem, fac_modal, sadis As Double


        plancode = txtPlanCode.Text
        pt = ComboPolTerm.Text
        ppt = ComboPPT.Text
        mode = ComboMode.Text

        age = 0
        If plancode = "41" Then
            If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
        End If
        sumass = Val(txtSA.Text)

        prem = 0
        If plancode = "41" Then
            ' Age comes from txtLBD here, while most other routines use txtNBD.
            age = CInt(Val(txtLBD.Text))

        End If
        ' The premium-paying term is passed in both term positions.
        FindTP_rate(plancode, ppt, ppt, age)

        ppay = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            ppay = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            ppay = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            ppay = 4
        End If

        fac_modal = 0
        ' Here the factor is positive, so yearly mode lowers the rate by 1.5%; all other modes use
        ' the full rate.
        If plancode = "41" Then
            If Mid(ComboMode.Text, 1, 1) <> "Y" Then
                fac_modal = 0
            Else
                fac_modal = 1.5
            End If

        End If

        sadis = 0
        ' Below 55000 gets no rebate, 55000 to 100000 gets 0.5, and any amount above 100000 gets
        ' 1.
        If sumass >= 55000 Then
            If sumass >= 55000 And sumass <= 100000 Then
                sadis = 0.5
            Else
                sadis = 1
            End If
        Else
            sadis = 0
        End If

        ' The 1,200 floor is always tested with the yearly 1.5% factor, whatever mode is chosen,
        ' so it compares the yearly-mode figure before any split into instalments.
        If ((TPrate - TPrate * 1.5 / 100 - sadis) * sumass) / 1000 >= 1200 Then
            prem = ((TPrate - TPrate * fac_modal / 100 - sadis) * sumass) / 1000
            prem = Math.Round(prem / ppay)
            txtPrm.Text = prem
            LblSubsPrm.Visible = False
            txtSubsPrm.Visible = False

            LblSubsPrm.ForeColor = Color.White

        Else
            ' Below the floor the premium is zeroed and the maturity amount cleared instead of
            ' showing a partial result.
            txtPrm.Text = 0
            MsgBox("PREMIUM AMOUNT LESS THAN 1200/-", MsgBoxStyle.Information, m.strCompany)
            txtMatAmt.Text = ""
        End If

    End Sub

    Private Sub Calprm43()
        If ComboPolTerm.Text <> "" Then
            If ComboPPT.Text <> "" Then

                Dim plancode, mode, pptex As String
                Dim pt, ppt, age As Integer
                Dim sumass As Double
                Dim ppay As Integer
                Dim prem, fac_modal, sadis As Double


                plancode = txtPlanCode.Text
                pt = ComboPolTerm.Text
                ppt = ComboPPT.Text
                mode = ComboMode.Text

                age = 0
                ' Keeps the sum assured between 300,000 and 30,000,000, then rounds it down to a
                ' whole 100,000.
                If plancode = "43" Then
                    If Val(txtSA.Text) < 300000.0# Then
                        txtSA.Text = "300000"
                    ElseIf Val(txtSA.Text) > 30000000 Then
                        txtSA.Text = "30000000"
                    End If
                End If

                txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 100000
                sumass = Val(txtSA.Text)

                prem = 0
                age = CInt(Val(txtNBD.Text))
                pptex = ""
                ' Passes 1 as the premium-paying term, matching the single payment priced below.
                FindTP_rate(plancode, pt, 1, age)

                ppay = 1

                ' The mode is forced to Single, so the branch below always runs regardless of the
                ' combo.
                mode = "Single"

                fac_modal = 0
                sadis = 0

                If mode = "Single" Then
                    ' Bands: 500,000 to 1,999,999 takes 1, 2,000,000 to 4,999,999 takes 1.5, and
                    ' 5,000,000 or more takes 2 per thousand; below 500,000 nothing.
                    If sumass >= 500000 And sumass < 2000000 Then
                        sadis = 1
                    ElseIf sumass >= 2000000 And sumass < 5000000 Then
                        sadis = 1.5
                    ElseIf sumass >= 5000000 Then
                        sadis = 2
                    End If
                End If

                prem = ((TPrate - TPrate * fac_modal / 100 - sadis) * sumass) / 1000
                prem = Math.Round(prem / ppay)
                txtPrm.Text = prem
                FILLGRID43()
            End If
        End If

    End Sub

    Private Sub Calprm50()

        Dim plancode, mode As String
        Dim pt, ppt, age As Integer
        Dim sumass As Double
        Dim ppay As Integer
        Dim prem, fac_modal, sadis As Double


        plancode = txtPlanCode.Text
        pt = ComboPolTerm.Text
        ppt = ComboPPT.Text
        mode = ComboMode.Text

        age = 0
        ' Keeps the sum assured between 50,000 and 10,000,000, without rounding to a step.
        If plancode = "50" Then
            If Val(txtSA.Text) < 50000 Then
                txtSA.Text = "50000"
            ElseIf Val(txtSA.Text) > 10000000 Then
                txtSA.Text = "10000000"
            End If

        End If
        sumass = Val(txtSA.Text)

        prem = 0
        If plancode = "50" Then
            age = CInt(Val(txtLBD.Text))

        End If
        FindTP_rate(plancode, ppt, ppt, age)

        ppay = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            ppay = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            ppay = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            ppay = 4
        End If

        fac_modal = 0
        If plancode = "50" Then
            If Mid(ComboMode.Text, 1, 1) <> "Y" Then
                fac_modal = 0
            Else
                fac_modal = 1.5
            End If

        End If

        sadis = 0
        If sumass >= 55000 Then
            If sumass >= 55000 And sumass <= 100000 Then
                sadis = 0.5
            Else
                sadis = 1
            End If
        Else
            sadis = 0
        End If

        ' Same 1,200 floor as Calprm41, tested with the yearly 1.5% factor regardless of mode.
        If ((TPrate - TPrate * 1.5 / 100 - sadis) * sumass) / 1000 >= 1200 Then
            prem = ((TPrate - TPrate * fac_modal / 100 - sadis) * sumass) / 1000
            prem = Math.Round(prem / ppay)
            txtPrm.Text = prem
            LblSubsPrm.Visible = False
            txtSubsPrm.Visible = False

            LblSubsPrm.ForeColor = Color.White

            ' When the value in D1 at (0,4) is not False, the proposer's title, name, date of
            ' birth and age must be filled; the first gap found is reported and focused, and the
            ' premium already written stays on screen.
            If D1(0, 4).Value <> False Then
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
                ' An age below 18 fails, as does a blank field.
                If txtNBD2.Text = "" Or Val(txtNBD2.Text) < 18 Then
                    MsgBox("Proposer's age next birth day not complete 18.", MsgBoxStyle.Information, m.strCompany)
                    txtNBD2.Focus()
                    Exit Sub
                End If

            End If

        Else
            txtPrm.Text = 0
            MsgBox("PREMIUM AMOUNT LESS THAN 1200/-", MsgBoxStyle.Information, m.strCompany)
            txtMatAmt.Text = ""
        End If

    End Sub

    Private Sub Calprm807()
        Dim plancode, mode As String
        Dim pt, ppt, age As Integer
        Dim sumass As Double
        Dim ppay As Integer
        Dim prem, fac_modal, sadis As Double


        plancode = txtPlanCode.Text
        pt = ComboPolTerm.Text
        ppt = ComboPPT.Text
        mode = ComboMode.Text

        age = 0
        If plancode = "807" Then
            If Val(txtSA.Text) < 100000 Then txtSA.Text = "100000"
        End If

        ' Rounds down to a multiple of 5,000, e.g. 123,400 becomes 120,000.
        If Val(txtSA.Text) Mod 5000 > 0 Then
            txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 5000
        End If
        sumass = Val(txtSA.Text)

        prem = 0
        If plancode = "807" Then

            age = CInt(Val(txtNBD.Text))

        End If

        ' Val(age) turns the integer age into a Double for the call.
        FindTP_rate(plancode, pt, ppt, Val(age))

        ppay = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            ppay = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            ppay = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            ppay = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            ppay = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            ppay = 12
        End If

        fac_modal = 0

        ' Yearly mode lowers the rate by 2% and half-yearly by 1%; S, Q and M keep the full rate.
        If plancode = "807" Then
            If Mid(ComboMode.Text, 1, 1) <> "Y" Then
                If Mid(ComboMode.Text, 1, 1) = "H" Then
                    fac_modal = 1
                Else
                    fac_modal = 0

                End If
            Else
                fac_modal = 2
            End If
        End If

        sadis = 0
        ' S mode gets 4 or 6 per thousand, other modes 2 or 3. Because SA is a multiple of 5,000
        ' by now, the 495,000 and 500,000 bounds leave no gap.
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            If Val(txtSA.Text) >= 200000 And Val(txtSA.Text) <= 495000 Then
                sadis = 4
            ElseIf Val(txtSA.Text) >= 500000 Then
                sadis = 6
            End If

        Else
            If Val(txtSA.Text) >= 200000 And Val(txtSA.Text) <= 495000 Then
                sadis = 2
            ElseIf Val(txtSA.Text) >= 500000 Then
                sadis = 3
            End If
        End If

        prem = ((TPrate - TPrate * fac_modal / 100 - sadis) * sumass) / 1000
        prem = Math.Round(prem / ppay)
        txtPrm.Text = prem
        ' Runs after txtPrm holds the new premium.
        calMaturityAmount807()
    End Sub

    Private Sub Calprm809()


        Dim plancode, mode As String
        Dim pt, ppt, age As Integer
        Dim sumass As Double
        Dim prem, fac_modal As Double

        plancode = txtPlanCode.Text
        pt = ComboPolTerm.Text
        ppt = ComboPPT.Text
        mode = ComboMode.Text

        age = 0
        If plancode = "809" Then
            If Val(txtSA.Text) < 200000 Then txtSA.Text = "200000"
        End If

        ' Rounds down to a multiple of 10,000, e.g. 237,500 becomes 230,000.
        If Val(txtSA.Text) Mod 10000 > 0 Then
            txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 10000
        End If
        sumass = Val(txtSA.Text)

        prem = 0


        If plancode = "809" Then

            age = CInt(Val(txtNBD.Text))
        End If

        ' Uses the next-birthday age when it is 19 or more, otherwise the last-birthday age; this
        ' replaces the value set just above.
        age = If(Val(txtNBD.Text) >= 19, CInt(Val(txtNBD.Text)), CInt(Val(txtLBD.Text)))
        Dim command As OleDbCommand
        Dim str As String
        Dim reader As OleDbDataReader
        Dim Firstconnection As OleDbConnection
        ' The rate depends on age alone; age is an Integer, so only digits go into the query text.
        str = "select rate from TPrates809 where  age =" & age
        Firstconnection = New OleDbConnection(m.strConnXLDB)
        If Firstconnection.State = ConnectionState.Closed Then Firstconnection.Open()
        command = New OleDbCommand(str, Firstconnection)
        reader = command.ExecuteReader()
        reader.Read()
        ' TPrate is reset first, so when no row matches the age the premium comes out as 0.
        TPrate = 0
        If reader.HasRows Then TPrate = reader.Item("rate")
        Firstconnection.Close()
        Firstconnection.Dispose()
        Firstconnection = Nothing
        command.Dispose()
        command = Nothing

        mode = "Single"

        fac_modal = 0
        If mode = "Single" Then
            ' Here fac_modal is subtracted from the rate directly, per thousand, not as a
            ' percentage: 400,000 to 590,000 takes 2, 600,000 or more takes 3. With SA in steps of
            ' 10,000 these bands meet with no gap.
            If Val(txtSA.Text) >= 400000 And Val(txtSA.Text) <= 590000 Then
                fac_modal = 2
            ElseIf Val(txtSA.Text) >= 600000 Then
                fac_modal = 3
            End If
        End If

        ' Example: rate 70, SA 500,000 gives (70 − 2) × 500 = 34,000, paid once.
        prem = ((TPrate - fac_modal) * sumass) / 1000
        prem = Math.Round(prem / 1)
        txtPrm.Text = prem

        calMaturityAmount809()
    End Sub

    Private Sub Calprm812()
        Dim plancode, mode As String
        Dim pt, ppt, age As Integer
        Dim sumass As Double
        Dim ppay As Integer
        Dim prem, fac_modal, sadis As Double


        plancode = txtPlanCode.Text
        ' CInt(Val(...)) makes blank or non-numeric combo text 0 instead of raising an error.
        pt = CInt(Val(ComboPolTerm.Text))
        ppt = CInt(Val(ComboPPT.Text))
        mode = Mid(ComboMode.Text, 1, 1)
        age = 0
        ' The minimum depends on mode: 150,000 for S, 100,000 otherwise, and the user is told when
        ' it is raised.
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            If Val(txtSA.Text) < 150000 Then
                txtSA.Text = "150000"
                MsgBox("Sum Assured altered to minimum of 1,50,000", MsgBoxStyle.Information, m.strCompany)
            End If
        Else
            If Val(txtSA.Text) < 100000 Then
                txtSA.Text = "100000"
                MsgBox("Sum Assured altered to minimum of 1,00,000", MsgBoxStyle.Information, m.strCompany)
            End If
        End If

        ' Rounds down to a multiple of 5,000 and says so, e.g. 152,300 becomes 150,000.
        If Val(txtSA.Text) Mod 5000 > 0 Then
            txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 5000
            MsgBox("SA made multiple of 5000", MsgBoxStyle.Information, m.strCompany)
        End If
        sumass = Val(txtSA.Text)

        prem = 0
        age = CInt(Val(txtNBD.Text))

        FindTP_rate(plancode, pt, ppt, Val(age))

        ppay = 0

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            ppay = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            ppay = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            ppay = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            ppay = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            ppay = 12
        End If

        fac_modal = 0
        ' Yearly takes 2% off the rate and half-yearly 1%; S, Q and M keep the full rate.
        If Mid(ComboMode.Text, 1, 1) <> "Y" Then
            If Mid(ComboMode.Text, 1, 1) = "H" Then
                fac_modal = 1
            Else
                fac_modal = 0
            End If

        Else
            fac_modal = 2
        End If


        sadis = 0
        ' From 300,000 upward, S mode takes 5 per thousand and other modes 2; below 300,000
        ' nothing.
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            If Val(txtSA.Text) >= 300000 Then
                sadis = 5
            Else
                sadis = 0
            End If
        Else
            If Val(txtSA.Text) >= 300000 Then
                sadis = 2
            Else
                sadis = 0
            End If
        End If
        prem = ((TPrate - TPrate * fac_modal / 100 - sadis) * sumass) / 1000
        prem = Math.Round(prem / ppay)
        txtPrm.Text = prem
        Dim servicetax As Double
        ' Service tax is 3.09% of the shown premium, rounded, e.g. 10,000 gives 309, and is shown
        ' in the LblPaymentOnDeath label.
        servicetax = Math.Round(Val(txtPrm.Text) * 3.09 / 100)
        LblPaymentOnDeath.Text = "+  service tax Rs." + servicetax.ToString()
        LblPaymentOnDeath.Visible = True

    End Sub
End Class
