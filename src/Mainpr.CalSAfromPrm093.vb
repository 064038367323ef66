' Finds the sum assured that matches the premium typed into the form by reading one tariff rate
' from the TPrates table and searching upward for the sum whose rounded instalment first reaches
' that premium. The search runs in passes of 1,000,000, 500,000, 100,000 and 5,000. Each pass
' overshoots by one step and backs off, so the next, finer pass starts from a sum whose premium is
' still below the target. The sum and premium are written back to txtSA and txtPrm before
' CalMaturityAmount is called, so that routine sees the new values. For plan 91 the sum is capped
' at 750,000 and the premium is recomputed at the cap.
Option Strict Off
Option Explicit On

Partial Public Class Mainpr
	Inherits System.Windows.Forms.Form

    Private Sub CalSAfromPrm093()
        Dim DovSat As Boolean = False
        Dim otr As Boolean = False
        Dim pterm As Integer
        Dim ppt As Integer
        Dim rperkantar As Integer
        ' Plan code, policy term, premium term, mode and target premium all come from the form.
        ' CInt throws on an empty or non-numeric term box, while Val turns unreadable premium text
        ' into 0.
        Dim PlanCode As String = txtPlanCode.Text
        pterm = CInt(ComboPolTerm.Text)
        ppt = CInt(ComboPPT.Text)
        Dim Mode As String
        Mode = ComboMode.Text
        Dim AgeChristmas As Integer = 0
        Dim Sastart As Double = 0
        Dim Prm As Double
        Prm = Val(txtPrm.Text)
        Dim RP As Double = 0

        ' Only plan 93 starts from a sum of 45,000 and takes an age from txtNBD, rounded to a
        ' whole number. Every other plan starts from 0 and queries the rate table with age 0.
        If PlanCode = "93" Then
            Sastart = 45000
            AgeChristmas = CInt(Math.Round(Val(txtNBD.Text)))
        End If
        Dim SQL As String
        SQL = "select rate from TPrates where planno=" & Val(PlanCode) & "and term =" & pterm & " and premterm =" & ppt & " and age=" & AgeChristmas & ""
        Dim connection2 As OleDb.OleDbConnection
        connection2 = New OleDb.OleDbConnection(m.strConnXLDB)
        If connection2.State = ConnectionState.Closed Then connection2.Open()
        Dim command As OleDb.OleDbCommand = New OleDb.OleDbCommand(SQL, connection2)
        Dim reader2 As OleDb.OleDbDataReader = command.ExecuteReader()
        ' Read moves to the first row. If nothing matches, TPrate keeps the 0 set below. TPrate is
        ' not declared in this method, so the rate stored here outlives the call.
        reader2.Read()
        TPrate = 0

        If reader2.HasRows Then TPrate = reader2("rate")
        connection2.Close() : connection2.Dispose() : connection2 = Nothing
        command.Dispose() : command = Nothing

        ' Coarse pass. RP starts at 0, so the body runs whenever the target is above zero. If Prm
        ' is zero or less, the body is skipped, and the back-off below drops Sastart a million
        ' under its start.
        Do While RP < Prm

            Sastart = Sastart + 1000000

            ' rperkantar is the number of instalments a year, chosen by the mode's first letter: Y
            ' and S give 1, H gives 2, Q gives 4 and M gives 12. The yearly premium is divided by
            ' it at the end.
            rperkantar = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                rperkantar = 1
            Else
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    rperkantar = 1
                Else
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        rperkantar = 2
                    Else
                        If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            rperkantar = 4
                        Else
                            If Mid(ComboMode.Text, 1, 1) = "M" Then
                                rperkantar = 12
                            End If
                        End If
                    End If
                End If
            End If
            Dim dv As Double
            dv = 0

            ' For plan 93, dv is a percentage adjustment of the rate by mode: 3 off for yearly and
            ' 1.5 off for half-yearly. Modes starting with Mon get -5, which raises the rate,
            ' because the formula subtracts dv percent. Other plans keep 0 here.
            If PlanCode = "93" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    dv = 3
                Else
                    If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            dv = -5
                        Else
                            dv = 0
                        End If
                    Else
                        dv = 1.5
                    End If
                End If
            End If
            Dim rbdperkantar1 As Double
            rbdperkantar1 = 0
            ' rbdperkantar1 is a flat amount taken off the rate per thousand of sum. It is 1 for
            ' sums from 55,000 to 100,000, 2 above 100,000, and 0 below 55,000 or in single mode
            ' (S).
            If Sastart >= 55000 Then
                If Sastart >= 55000 And Sastart <= 100000 Then
                    rbdperkantar1 = 1
                Else
                    rbdperkantar1 = 2
                End If
            Else
                rbdperkantar1 = 0
            End If
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                rbdperkantar1 = 0
            End If
            ' Example with a hypothetical rate of 50 for plan 93, yearly: the rate becomes 50 -
            ' 1.5 - 2 = 46.5 per thousand. A sum of 435,000 then gives 46.5 * 435 = 20,227.5,
            ' which Math.Round's default to-even rounding makes 20,228.
            RP = ((TPrate - ((TPrate) * dv / 100) - rbdperkantar1) * Sastart) / 1000
            RP = Math.Round((RP) / rperkantar)
        Loop
        ' The sum before the last increment still had a premium under the target, so stepping back
        ' leaves the next pass starting below the answer.
        Sastart = Sastart - 1000000
        RP = 0
        ' Do ... Loop While runs the body once before testing, after RP is reset just above. This
        ' pass narrows the answer to a 500,000 band.
        Do

            Sastart = Sastart + 500000

            rperkantar = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                rperkantar = 1
            Else
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    rperkantar = 1
                Else
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        rperkantar = 2
                    Else
                        If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            rperkantar = 4
                        Else
                            If Mid(ComboMode.Text, 1, 1) = "M" Then
                                rperkantar = 12
                            End If
                        End If
                    End If
                End If
            End If
            Dim dv As Double
            dv = 0

            If PlanCode = "93" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    dv = 3
                Else
                    If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            dv = -5
                        Else
                            dv = 0
                        End If
                    Else
                        dv = 1.5
                    End If
                End If
            End If
            Dim rbdperkantar1 As Double
            rbdperkantar1 = 0
            If Sastart >= 55000 Then
                If Sastart >= 55000 And Sastart <= 100000 Then
                    rbdperkantar1 = 1
                Else
                    rbdperkantar1 = 2
                End If
            Else
                rbdperkantar1 = 0
            End If
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                rbdperkantar1 = 0
            End If
            RP = ((TPrate - ((TPrate) * dv / 100) - rbdperkantar1) * Sastart) / 1000
            RP = Math.Round((RP) / rperkantar)
        Loop While RP < Prm
        Sastart = Sastart - 500000
        RP = 0
        ' Same pattern with 100,000 steps. Tracing a target of 20,000 at the 46.5 rate: the passes
        ' stop at 1,045,000, then 545,000, then 445,000 (premium 20,692), and this pass backs off
        ' to 345,000.
        Do

            Sastart = Sastart + 100000

            rperkantar = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                rperkantar = 1
            Else
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    rperkantar = 1
                Else
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        rperkantar = 2
                    Else
                        If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            rperkantar = 4
                        Else
                            If Mid(ComboMode.Text, 1, 1) = "M" Then
                                rperkantar = 12
                            End If
                        End If
                    End If
                End If
            End If
            Dim dv As Double
            dv = 0

            If PlanCode = "93" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    dv = 3
                Else
                    If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            dv = -5
                        Else
                            dv = 0
                        End If
                    Else
                        dv = 1.5
                    End If
                End If
            End If
            Dim rbdperkantar1 As Double
            rbdperkantar1 = 0
            If Sastart >= 55000 Then
                If Sastart >= 55000 And Sastart <= 100000 Then
                    rbdperkantar1 = 1
                Else
                    rbdperkantar1 = 2
                End If
            Else
                rbdperkantar1 = 0
            End If
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                rbdperkantar1 = 0
            End If
            RP = ((TPrate - ((TPrate) * dv / 100) - rbdperkantar1) * Sastart) / 1000
            RP = Math.Round((RP) / rperkantar)
        Loop While RP < Prm
        Sastart = Sastart - 100000
        RP = 0
        ' For plan 91 only, DovSat records whether the sum already exceeds 750,000. If it does,
        ' the fine pass is skipped and the capped calculation at lbl111 runs instead.
        If PlanCode = "91" Then
            DovSat = Sastart > 750000
        End If
        If DovSat = False Then
            ' Final 5,000 step pass. Continuing the example, 430,000 gives 19,995 and 435,000
            ' gives 20,228, so the result is 435,000.
            Do While RP < Prm
                Sastart = Sastart + 5000
                ' If plan 91 crosses 750,000 during this pass, the sum is clamped and its premium
                ' is computed with dv1 and rbdperkantar1a. The result is written to the form and
                ' CalMaturityAmount runs. otr then sends control to lbl112, so the normal output
                ' does not overwrite it.
                If PlanCode = "91" Then
                    If Sastart > 750000 Then
                        Sastart = 750000
                        Dim rperkantar1 As Integer
                        rperkantar1 = 0
                        If Mid(ComboMode.Text, 1, 1) = "Y" Then
                            rperkantar1 = 1
                        Else
                            If Mid(ComboMode.Text, 1, 1) = "H" Then
                                rperkantar1 = 2
                            Else
                                If Mid(ComboMode.Text, 1, 1) = "Q" Then
                                    rperkantar1 = 4
                                Else
                                    If Mid(ComboMode.Text, 1, 1) = "M" Then
                                        rperkantar1 = 12
                                    End If
                                End If
                            End If
                        End If
                        Dim dv1 As Double
                        dv1 = 0

                        ' dv1 uses the same percentages as dv but covers plans 14, 014, 90, 91,
                        ' 88, 133 and 48. So at the cap, plan 91 gets the mode adjustment that the
                        ' search passes above give only to plan 93.
                        If PlanCode = "14" Or PlanCode = "014" Or PlanCode = "90" Or PlanCode = "91" Or PlanCode = "88" Or PlanCode = "133" Or PlanCode = "48" Then
                            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                                dv1 = 3
                            Else
                                If Mid(ComboMode.Text, 1, 1) <> "H" Then
                                    If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                                        dv1 = -5
                                    Else
                                        dv1 = 0
                                    End If
                                Else
                                    dv1 = 1.5
                                End If
                            End If
                        End If
                        Dim rbdperkantar1a As Double
                        rbdperkantar1a = 0
                        If Sastart >= 55000 Then
                            If Sastart >= 55000 And Sastart <= 100000 Then
                                rbdperkantar1a = 1
                            Else
                                rbdperkantar1a = 2
                            End If
                        Else
                            rbdperkantar1a = 0
                        End If
                        RP = ((TPrate - ((TPrate) * dv1 / 100) - rbdperkantar1a) * Sastart) / 1000
                        RP = Math.Round((RP) / rperkantar1)
                        txtSA.Text = Sastart : txtPrm.Text = RP
                        CalMaturityAmount()
                        otr = True
                    End If
                End If
                If otr = True Then GoTo lbl112:
                rperkantar = 0
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    rperkantar = 1
                Else
                    If Mid(ComboMode.Text, 1, 1) = "S" Then
                        rperkantar = 1
                    Else
                        If Mid(ComboMode.Text, 1, 1) = "H" Then
                            rperkantar = 2
                        Else
                            If Mid(ComboMode.Text, 1, 1) = "Q" Then
                                rperkantar = 4
                            Else
                                If Mid(ComboMode.Text, 1, 1) = "M" Then
                                    rperkantar = 12
                                End If
                            End If
                        End If
                    End If
                End If
                Dim dv As Double
                dv = 0

                If PlanCode = "93" Then
                    If Mid(ComboMode.Text, 1, 1) = "Y" Then
                        dv = 3
                    Else
                        If Mid(ComboMode.Text, 1, 1) <> "H" Then
                            If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                                dv = -5
                            Else
                                dv = 0
                            End If
                        Else
                            dv = 1.5
                        End If
                    End If
                End If
                Dim rbdperkantar1 As Double
                rbdperkantar1 = 0
                If Sastart >= 55000 Then
                    If Sastart >= 55000 And Sastart <= 100000 Then
                        rbdperkantar1 = 1
                    Else
                        rbdperkantar1 = 2
                    End If
                Else
                    rbdperkantar1 = 0
                End If
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    rbdperkantar1 = 0
                End If
                RP = ((TPrate - ((TPrate) * dv / 100) - rbdperkantar1) * Sastart) / 1000
                RP = Math.Round((RP) / rperkantar)
            Loop

lbl112:
            ' otr is True only when the plan 91 clamp has already written its own result. This
            ' block handles the normal outcome: it writes the sum and premium and runs
            ' CalMaturityAmount. It also shows the survival benefit as 60% of the written sum,
            ' rounded; for 435,000 that is 261,000.
            If otr = False Then
                txtSA.Text = Sastart : txtPrm.Text = RP
                CalMaturityAmount()
                LblSubsPrm.Visible = True
                txtSubsPrm.Visible = True
                LblSubsPrm.ForeColor = Color.White
                LblSubsPrm.Text = "+ Survival Benefits"
                txtSubsPrm.Text = System.Math.Round(Val(txtSA.Text) * 0.6)
            End If
        End If

' Reached in every case, and with DovSat False it jumps straight to the end. Otherwise the sum is
' set to 750,000, its premium is computed like the clamp in the fine pass, the result is written
' and CalMaturityAmount runs. DovSat is cleared first, so the closing GoTo lbl111 passes through
' once more and exits.
lbl111:
        If DovSat = False Then GoTo lbl113:
        DovSat = False
        Sastart = 750000
        Dim rperkantara As Integer
        rperkantara = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            rperkantara = 1
        Else
            If Mid(ComboMode.Text, 1, 1) = "H" Then
                rperkantara = 2
            Else
                If Mid(ComboMode.Text, 1, 1) = "Q" Then
                    rperkantara = 4
                Else
                    If Mid(ComboMode.Text, 1, 1) = "M" Then
                        rperkantara = 12
                    End If
                End If
            End If
        End If
        Dim dva As Double
        dva = 0

        If PlanCode = "14" Or PlanCode = "014" Or PlanCode = "90" Or PlanCode = "91" Or PlanCode = "88" Or PlanCode = "133" Or PlanCode = "48" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                dva = 3
            Else
                If Mid(ComboMode.Text, 1, 1) <> "H" Then
                    If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                        dva = -5
                    Else
                        dva = 0
                    End If
                Else
                    dva = 1.5
                End If
            End If
        End If
        Dim rbdperkantara As Double
        rbdperkantara = 0
        ' Sastart is fixed at 750,000 here, so this yields 2: the rate is TPrate less the mode
        ' adjustment less 2 per thousand.
        If Sastart >= 55000 Then
            If Sastart >= 55000 And Sastart <= 100000 Then
                rbdperkantara = 1
            Else
                rbdperkantara = 2
            End If
        Else
            rbdperkantara = 0
        End If
        ' With a hypothetical rate of 50 in quarterly mode, dva is 0. That gives (50 - 2) * 750 =
        ' 36,000 a year, or 9,000 per instalment.
        RP = ((TPrate - ((TPrate) * dva / 100) - rbdperkantara) * Sastart) / 1000
        RP = Math.Round((RP) / rperkantara)
        txtSA.Text = Sastart : txtPrm.Text = RP
        CalMaturityAmount()
        GoTo lbl111
lbl113:
        otr = False
    End Sub
End Class
