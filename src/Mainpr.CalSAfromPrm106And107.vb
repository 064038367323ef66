' Works out, for plans 106 and 107, the sum assured that a requested instalment premium buys. Each
' routine reads the plan, term, premium-paying term, mode, entry age and target premium from the
' form, and looks up one rate from TPrates into the class-level TPrate field. It then searches
' upward for the sum assured in four passes, with steps of 1,000,000, 500,000, 100,000 and 5,000,
' and backs off one step between passes. In every pass the premium is priced from the rate, a mode
' adjustment, a size loading and the number of instalments per year. The found sum assured and its
' premium are written back to the form before CalMaturityAmount runs and the survival-benefit
' controls are shown.
Imports System.Data.OleDb

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the smallest sum assured on a 5,000 grid whose rounded instalment premium reaches the
    ''' premium typed in txtPrm, then replaces txtPrm with that premium.
    ''' </summary>
    Private Sub CalSAfromPrm106()
        Dim PNo As String = txtPlanCode.Text
        ' The Integer declarations convert the combo text implicitly, so non-numeric text raises a
        ' cast error, while the Val calls below simply yield 0.
        Dim Trm As Integer = ComboPolTerm.Text
        Dim ppt As Integer = ComboPPT.Text
        Dim Mode As String = ComboMode.Text
        Dim Age As Integer = 0
        Dim SA As Double = 0
        Dim Prm As Double = Val(txtPrm.Text)
        Dim RPrm As Double = 0

        ' Starting at 45,000 makes the first-pass candidates 1,045,000, 2,045,000 and so on. Age
        ' is read only for this plan code; otherwise age 0 is looked up.
        If PNo = "106" Then
            SA = 45000
            Age = Val(txtNBD.Text)
        End If

        ' OleDb binds ? placeholders by position, not by name, so the four AddWithValue calls must
        ' stay in the same order as the columns in this WHERE clause.
        Dim StrSql As String = "select rate from TPrates where planno=? and term =? and premterm =? and age=?"
        Dim Cn As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If Cn.State = ConnectionState.Closed Then Cn.Open()
        Dim Cmd As OleDbCommand = New OleDbCommand(StrSql, Cn)
        Cmd.Parameters.AddWithValue("@planno", Val(PNo))
        Cmd.Parameters.AddWithValue("@term", Trm)
        Cmd.Parameters.AddWithValue("@premterm", ppt)
        Cmd.Parameters.AddWithValue("@age", Age)
        Dim Dr As OleDbDataReader = Cmd.ExecuteReader
        Dr.Read()
        ' Reset before reading so that when no row matches, the premium is priced from a rate of 0
        ' rather than a stale value from an earlier lookup.
        TPrate = 0
        If Dr.HasRows = True Then
            ' Only the first returned row is used.
            TPrate = Dr.Item("rate")
        End If
        Cn.Close()
        Cn.Dispose()
        Cn = Nothing

        Cmd.Dispose()
        Cmd = Nothing
        'Initial Sum Asured
        While RPrm < Prm
            ' First pass in 1,000,000 steps. It stops at the first sum assured whose premium
            ' reaches the target, which may overshoot by up to one step.
            SA = SA + 1000000
            ' Instalments per year, taken from the first letter of the mode: Y and S give 1, H
            ' gives 2, Q gives 4 and M gives 12. Any other letter leaves 0.
            Dim m As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                m = 1
            Else : If Mid(ComboMode.Text, 1, 1) = "S" Then
                    m = 1
                Else : If Mid(ComboMode.Text, 1, 1) = "H" Then
                        m = 2
                    Else : If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            m = 4
                        Else : If Mid(ComboMode.Text, 1, 1) = "M" Then
                                m = 12
                            End If
                        End If
                    End If
                End If
            End If

            ' Percentage adjustment to the rate for this plan. Yearly takes 3 off, half-yearly
            ' takes 1.5 off, a mode starting with "Mon" adds 5 (negative rebate), and every other
            ' mode leaves the rate unchanged.
            Dim rf As Double = 0
            If PNo = "106" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    rf = 3
                Else : If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            rf = -5
                        End If
                    Else : rf = 1.5
                    End If
                End If
            End If
            ' Size loading per 1,000 sum assured: 0 below 55,000, 1 from 55,000 to 100,000
            ' inclusive, and 2 above 100,000. The last pass can land in any of the three tiers,
            ' for example 50,000, 55,000 or 105,000 when the first passes stop immediately.
            Dim Prmload As Double = 0
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    Prmload = 1
                Else
                    Prmload = 2
                End If

            Else : Prmload = 0
            End If
            ' Mode S never carries the size loading, whatever the sum assured.
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                Prmload = 0
            End If

            ' Premium is the adjusted rate per 1,000 times the sum assured in thousands. With
            ' TPrate 50, yearly mode and SA 1,045,000: (50 − 1.5 − 2) × 1,045 = 48,592.5.
            RPrm = ((TPrate - (TPrate * rf / 100) - Prmload) * SA / 1000)
            ' Math.Round uses banker's rounding, so 48,592.5 becomes 48,592, and 100,207.5 becomes
            ' 100,208.
            RPrm = Math.Round(RPrm / m)

        End While
        ' Back off to the last sum assured whose premium was still below the target, and reset
        ' RPrm so the next pass starts clean.
        SA = SA - 1000000
        RPrm = 0
        ' Second pass in 500,000 steps. A Do…Loop Until body always runs once, so this pass adds
        ' at least one step before it tests.
        Do
            SA = SA + 500000
            Dim m500 As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                m500 = 1
            Else : If Mid(ComboMode.Text, 1, 1) = "S" Then
                    m500 = 1
                Else : If Mid(ComboMode.Text, 1, 1) = "H" Then
                        m500 = 2
                    Else : If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            m500 = 4
                        Else : If Mid(ComboMode.Text, 1, 1) = "M" Then
                                m500 = 12
                            End If
                        End If
                    End If
                End If
            End If

            Dim rf500 As Double = 0
            If PNo = "106" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    rf500 = 3
                Else : If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            rf500 = -5
                        End If
                    Else : rf500 = 1.5
                    End If
                End If
            End If
            Dim Prmload500 As Double = 0
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    Prmload500 = 1
                Else
                    Prmload500 = 2
                End If

            Else : Prmload500 = 0
            End If
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                Prmload500 = 0
            End If

            RPrm = ((TPrate - (TPrate * rf500 / 100) - Prmload500) * SA / 1000)
            RPrm = Math.Round(RPrm / m500)
        Loop Until RPrm >= Prm

        ' Back off again before the 100,000 pass. The same pricing rules are repeated so each
        ' candidate is priced independently of the previous pass.
        SA = SA - 500000
        RPrm = 0
        Do
            SA = SA + 100000
            Dim m10 As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                m10 = 1
            Else : If Mid(ComboMode.Text, 1, 1) = "S" Then
                    m10 = 1
                Else : If Mid(ComboMode.Text, 1, 1) = "H" Then
                        m10 = 2
                    Else : If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            m10 = 4
                        Else : If Mid(ComboMode.Text, 1, 1) = "M" Then
                                m10 = 12
                            End If
                        End If
                    End If
                End If
            End If

            Dim rf10 As Double = 0
            If PNo = "106" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    rf10 = 3
                Else : If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            rf10 = -5
                        End If
                    Else : rf10 = 1.5
                    End If
                End If
            End If
            Dim Prmload10 As Double = 0
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    Prmload10 = 1
                Else
                    Prmload10 = 2
                End If

            Else : Prmload10 = 0
            End If
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                Prmload10 = 0
            End If


            RPrm = ((TPrate - (TPrate * rf10 / 100) - Prmload10) * SA / 1000)
            RPrm = Math.Round(RPrm / m10)
        Loop Until RPrm >= Prm

        ' Last back-off, before the 5,000 pass that fixes the final grid.
        SA = SA - 100000
        RPrm = 0
        Do
            ' Worked search with TPrate 50, yearly mode and a 100,000 target. The passes stop at
            ' 3,045,000, then 2,545,000, then 2,245,000, and this pass ends at 2,155,000 with a
            ' premium of 100,208, since 2,150,000 gives only 99,975.
            SA = SA + 5000
            Dim m1 As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                m1 = 1
            Else : If Mid(ComboMode.Text, 1, 1) = "S" Then
                    m1 = 1
                Else : If Mid(ComboMode.Text, 1, 1) = "H" Then
                        m1 = 2
                    Else : If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            m1 = 4
                        Else : If Mid(ComboMode.Text, 1, 1) = "M" Then
                                m1 = 12
                            End If
                        End If
                    End If
                End If
            End If

            Dim rf1 As Double = 0
            If PNo = "106" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    rf1 = 3
                Else : If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            rf1 = -5
                        End If
                    Else : rf1 = 1.5
                    End If
                End If
            End If
            Dim Prmload1 As Double = 0
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    Prmload1 = 1
                Else
                    Prmload1 = 2
                End If

            Else : Prmload1 = 0
            End If
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                Prmload1 = 0
            End If


            ' Here the loop test leaves RPrm as the first premium at or above the target, so the
            ' figure shown is usually a little above what was typed.
            RPrm = ((TPrate - (TPrate * rf1 / 100) - Prmload1) * SA / 1000)
            RPrm = Math.Round(RPrm / m1)
        Loop Until RPrm >= Prm
        ' Both boxes are filled before CalMaturityAmount runs, and txtPrm is overwritten with the
        ' priced premium in place of the target.
        txtSA.Text = SA
        txtPrm.Text = RPrm
        CalMaturityAmount()
        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        LblSubsPrm.ForeColor = Color.White
        LblSubsPrm.Text = "+ Survival Benefits"
        ' Shows the rounded sum assured from txtSA in the survival-benefit box beside the "+
        ' Survival Benefits" label.
        txtSubsPrm.Text = Math.Round(Val(txtSA.Text))
    End Sub

    ''' <summary>
    ''' Runs the same four-pass search as CalSAfromPrm106, but keys its start value, age lookup and
    ''' mode adjustment on plan code "107".
    ''' </summary>
    Private Sub CalSAfromPrm107()

        Dim PNo As String = txtPlanCode.Text
        Dim Trm As Integer = ComboPolTerm.Text
        Dim ppt As Integer = ComboPPT.Text
        Dim Mode As String = ComboMode.Text
        Dim Age As Integer = 0
        Dim SA As Double = 0
        Dim Prm As Double = Val(txtPrm.Text)
        Dim RPrm As Double = 0

        ' For any other plan code the search starts from 0 and looks up age 0.
        If PNo = "107" Then
            SA = 45000
            Age = Val(txtNBD.Text)
        End If

        ' The rate comes from the same table and the same positional parameters as for plan 106;
        ' only the plan number passed differs.
        Dim StrSql As String = "select rate from TPrates where planno=? and term =? and premterm =? and age=?"
        Dim Cn As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If Cn.State = ConnectionState.Closed Then Cn.Open()
        Dim Cmd As OleDbCommand = New OleDbCommand(StrSql, Cn)
        Cmd.Parameters.AddWithValue("@planno", Val(PNo))
        Cmd.Parameters.AddWithValue("@term", Trm)
        Cmd.Parameters.AddWithValue("@premterm", ppt)
        Cmd.Parameters.AddWithValue("@age", Age)
        Dim Dr As OleDbDataReader = Cmd.ExecuteReader
        Dr.Read()
        ' A missing rate row leaves TPrate at 0 here too.
        TPrate = 0
        If Dr.HasRows = True Then
            TPrate = Dr.Item("rate")
        End If
        Cn.Close()
        Cn.Dispose()
        Cn = Nothing

        Cmd.Dispose()
        Cmd = Nothing

        'Initial Sum Asured
        While RPrm < Prm
            ' First pass for plan 107, in 1,000,000 steps from 45,000.
            SA = SA + 1000000
            Dim m As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                m = 1
            Else : If Mid(ComboMode.Text, 1, 1) = "S" Then
                    m = 1
                Else : If Mid(ComboMode.Text, 1, 1) = "H" Then
                        m = 2
                    Else : If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            m = 4
                        Else : If Mid(ComboMode.Text, 1, 1) = "M" Then
                                m = 12
                            End If
                        End If
                    End If
                End If
            End If

            Dim rf As Double = 0
            ' The mode adjustment applies only when the plan code is "107". Otherwise rf stays 0
            ' and the raw table rate is used.
            If PNo = "107" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    rf = 3
                Else : If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            rf = -5
                        End If
                    Else : rf = 1.5
                    End If
                End If
            End If
            Dim Prmload As Double = 0
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    Prmload = 1
                Else
                    Prmload = 2
                End If

            Else : Prmload = 0
            End If
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                Prmload = 0
            End If

            ' Same pricing as plan 106: adjusted rate minus size loading, times sum assured per
            ' 1,000, then divided by instalments per year at the next line.
            RPrm = ((TPrate - (TPrate * rf / 100) - Prmload) * SA / 1000)
            RPrm = Math.Round(RPrm / m)

        End While
        ' Step back one million and refine in 500,000 steps. The passes that follow narrow the
        ' step each time in the same way.
        SA = SA - 1000000
        RPrm = 0
        Do
            SA = SA + 500000
            Dim m500 As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                m500 = 1
            Else : If Mid(ComboMode.Text, 1, 1) = "S" Then
                    m500 = 1
                Else : If Mid(ComboMode.Text, 1, 1) = "H" Then
                        m500 = 2
                    Else : If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            m500 = 4
                        Else : If Mid(ComboMode.Text, 1, 1) = "M" Then
                                m500 = 12
                            End If
                        End If
                    End If
                End If
            End If

            Dim rf500 As Double = 0
            If PNo = "107" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    rf500 = 3
                Else : If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            rf500 = -5
                        End If
                    Else : rf500 = 1.5
                    End If
                End If
            End If
            Dim Prmload500 As Double = 0
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    Prmload500 = 1
                Else
                    Prmload500 = 2
                End If

            Else : Prmload500 = 0
            End If
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                Prmload500 = 0
            End If

            RPrm = ((TPrate - (TPrate * rf500 / 100) - Prmload500) * SA / 1000)
            RPrm = Math.Round(RPrm / m500)
        Loop Until RPrm >= Prm

        ' Back off to the last sum assured still below the target before the 100,000 pass.
        SA = SA - 500000
        RPrm = 0
        Do
            SA = SA + 100000
            Dim m10 As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                m10 = 1
            Else : If Mid(ComboMode.Text, 1, 1) = "S" Then
                    m10 = 1
                Else : If Mid(ComboMode.Text, 1, 1) = "H" Then
                        m10 = 2
                    Else : If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            m10 = 4
                        Else : If Mid(ComboMode.Text, 1, 1) = "M" Then
                                m10 = 12
                            End If
                        End If
                    End If
                End If
            End If

            Dim rf10 As Double = 0
            If PNo = "107" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    rf10 = 3
                Else : If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            rf10 = -5
                        End If
                    Else : rf10 = 1.5
                    End If
                End If
            End If
            Dim Prmload10 As Double = 0
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    Prmload10 = 1
                Else
                    Prmload10 = 2
                End If

            Else : Prmload10 = 0
            End If
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                Prmload10 = 0
            End If


            RPrm = ((TPrate - (TPrate * rf10 / 100) - Prmload10) * SA / 1000)
            RPrm = Math.Round(RPrm / m10)
        Loop Until RPrm >= Prm

        ' Back off before the final 5,000 pass.
        SA = SA - 100000
        RPrm = 0
        Do
            SA = SA + 5000
            Dim m1 As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                m1 = 1
            Else : If Mid(ComboMode.Text, 1, 1) = "S" Then
                    m1 = 1
                Else : If Mid(ComboMode.Text, 1, 1) = "H" Then
                        m1 = 2
                    Else : If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            m1 = 4
                        Else : If Mid(ComboMode.Text, 1, 1) = "M" Then
                                m1 = 12
                            End If
                        End If
                    End If
                End If
            End If

            Dim rf1 As Double = 0
            If PNo = "107" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    rf1 = 3
                Else : If Mid(ComboMode.Text, 1, 1) <> "H" Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            rf1 = -5
                        End If
                    Else : rf1 = 1.5
                    End If
                End If
            End If
            Dim Prmload1 As Double = 0
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    Prmload1 = 1
                Else
                    Prmload1 = 2
                End If

            Else : Prmload1 = 0
            End If
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                Prmload1 = 0
            End If


            ' The last candidate tested is the one kept, because the loop exits as soon as its
            ' premium reaches the target.
            RPrm = ((TPrate - (TPrate * rf1 / 100) - Prmload1) * SA / 1000)
            RPrm = Math.Round(RPrm / m1)
        Loop Until RPrm >= Prm
        ' Same output sequence as for plan 106: both boxes are updated, then CalMaturityAmount
        ' runs, then the survival-benefit controls are shown with the rounded sum assured.
        txtSA.Text = SA
        txtPrm.Text = RPrm
        CalMaturityAmount()
        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        LblSubsPrm.ForeColor = Color.White
        LblSubsPrm.Text = "+ Survival Benefits"
        txtSubsPrm.Text = Math.Round(Val(txtSA.Text))

    End Sub

End Class
