' Builds a premium table for plan 178 from the form's sum, age, term, premium-term and mode
' inputs, and writes every result into D1(slot, group). Group 0 is the base plan and groups 1 to 4
' are add-ons. Slot 0 holds a Boolean inclusion flag, slot 2 the group's sum, slots 3 to 7 five
' periodic premiums and slot 8 a single-payment premium. A mode whose first letter is "S" fills
' only slot 8, and any other mode fills slots 3 to 7. The base rate comes from the TPrates table
' over OleDb, and the add-on rates TRiderRate, cirRATE and PWBRate are read after
' caltermriderRate178, calcirRate178 and calPWBRate178 run. Groups 0 to 2 are settled first
' because group 4's premiums are a percentage of their totals.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Math
Imports System.Data.OleDb
Partial Public Class Mainpr
    Inherits Form

    ''' <summary>
    ''' Reads only form controls and one TPrates row, writes only to D1, and returns through an Exit
    ''' Sub inside the closing loop.
    ''' </summary>
    Private Sub FillGrid178()
        ' Clears group 1's sum first. Nothing else writes D1(2, 1) before group 1 is evaluated, so
        ' the "fill when zero" test there always writes the capped sum again.
        D1(2, 1).Value = 0
        ' err3, cpwb, prebd3, prebd and pwbcal are the control flags of the closing Do loop, which
        ' uses them to decide whether group 4 is priced, deferred to a second pass, or cleared.
        Dim err3 As Boolean = False
        Dim cpwb As Boolean = False
        Dim prebd3 As Boolean = False
        Dim prebd As Boolean = False
        Dim pwbcal As Boolean = False
        Dim bd As Integer
        Dim tbd As Integer
        ' Later read as bdm; Visual Basic names are case-insensitive, so both spellings are this
        ' one variable holding the numeric sum.
        Dim BDM As Double
        ' Group 0 is always marked included, and its sum slot copies the sum text as typed.
        D1(0, 0).Value = True

        D1(2, 0).Value = txtSA.Text


        Dim PLCODE As String
        Dim bpt As Integer
        Dim pt As Integer
        Dim bMODE As String

        PLCODE = txtPlanCode.Text
        ' The term and premium-term texts are converted implicitly to Integer here for the SQL
        ' text; later tests re-read the same texts through Val.
        bpt = ComboPolTerm.Text
        pt = ComboPPT.Text
        bMODE = ComboMode.Text
        bd = 0

        ' Val returns 0 for empty or non-numeric text, so an empty sum box leads to zero-based
        ' premiums rather than a conversion error.
        BDM = Val(txtSA.Text)

        Dim TPFRofterm As Double = 0

        ' Rate age: when txtLBD reads 18 or more, txtNBD is used, otherwise txtLBD itself. Both
        ' are rounded with Math.Round, which rounds halves to even, so 17.5 becomes 18 and 18.5
        ' becomes 18.
        bd = If(Val(txtLBD.Text) >= 18, CInt(Math.Round(Val(txtNBD.Text))), CInt(Math.Round(Val(txtLBD.Text))))


        ' The lookup is keyed on plan 178, the term, the premium term and the rate age bd, all
        ' appended as numbers into the SQL text.
        Dim sql As String = "select rate from TPrates where planno=178 and term =" & bpt & " and premterm =" & pt & " and age=" & bd
        ' A new connection is opened for this single query, and it is closed and disposed as soon
        ' as the rate has been taken.
        Dim cn As New OleDb.OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Dim cmd As New OleDb.OleDbCommand(sql, cn)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        ' Only the first matching row is read. When nothing matches, HasRows is False and TPrate
        ' stays 0, so the group 0 premiums below come from the fee term alone.
        dr.Read()
        TPrate = 0
        If dr.HasRows() Then TPrate = dr.Item("rate")
        cn.Close()
        cn.Dispose()
        cn = Nothing
        cmd.Dispose()
        cmd = Nothing

        Dim CFACTOR As Integer = 0
        ' Divisor chosen from the first mode letter: Y and S give 1, H gives 2, Q gives 4 and M
        ' gives 12, while any other letter leaves 0.
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            CFACTOR = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            CFACTOR = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            CFACTOR = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            CFACTOR = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            CFACTOR = 12
        End If

        Dim REBATE As Double = 0
        Dim policyfeerate As Double = 0


        ' Per-thousand fee credit by sum band. Below 200,000 there is none. From 200,000 to
        ' 499,999 it is 7.5 for single payment or 1.25 otherwise, and from 500,000 up it is 12.5
        ' or 2.25. It is subtracted from the rate before scaling by sum/1000.
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            If bdm < 200000 Then
                policyfeerate = 0
            ElseIf bdm >= 200000 And bdm < 500000 Then
                policyfeerate = 7.5
            ElseIf bdm >= 500000 Then
                policyfeerate = 12.5
            End If
        Else
            If bdm < 200000 Then
                policyfeerate = 0
            ElseIf bdm >= 200000 And bdm < 500000 Then
                policyfeerate = 1.25
            ElseIf bdm >= 500000 Then
                policyfeerate = 2.25
            End If
        End If

        ' In single mode, groups 2 and 3 that are not selected have their slot 8 zeroed before
        ' either group's own checks run.
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            If D1(0, 2).Value = False Then D1(8, 2).Value = 0
            If D1(0, 3).Value = False Then D1(8, 3).Value = 0
        End If

        ' Single payment writes one premium, round((TPrate − fee) × sum / 1000), to slot 8 and
        ' sets slots 3 to 7 to "0". With TPrate 50 and sum 300,000 the fee is 7.5, which gives
        ' 42.5 × 300 = 12,750.
        If Mid(ComboMode.Text, 1, 1) = "S" Then

            CFACTOR = 1
            REBATE = 0
            TPFRofterm = ((TPrate - (TPrate * REBATE / 100) - policyfeerate) * bdm / 1000) / CFACTOR
            TPFRofterm = Math.Round(TPFRofterm)

            D1(8, 0).Value = TPFRofterm

            D1(7, 0).Value = "0"
            D1(6, 0).Value = "0"
            D1(5, 0).Value = "0"
            D1(4, 0).Value = "0"
            D1(3, 0).Value = "0"

        Else
            ' This test is always true inside the non-single branch. Each slot uses round((TPrate
            ' × (1 − REBATE/100) − fee) × sum / 1000 / CFACTOR), so REBATE and CFACTOR are set
            ' again before each formula.
            If Not Mid(ComboMode.Text, 1, 1) = "S" Then

                CFACTOR = 1
                REBATE = 2
                ' Worked example with TPrate 50 and sum 300,000 (fee 1.25): slot 3 gets 47.75 ×
                ' 300 = 14,325. Slot 4 gets 48.25 × 300 / 2 = 7,237.5, which rounds to the even
                ' 7,238. Slot 5 gets 14,625 / 4 = 3,656.25, giving 3,656, and slot 6 gets 14,625 /
                ' 12 = 1,218.75, giving 1,219.
                TPFRofterm = ((TPrate - (TPrate * REBATE / 100) - policyfeerate) * bdm / 1000) / CFACTOR
                TPFRofterm = Math.Round(TPFRofterm)

                D1(3, 0).Value = TPFRofterm

                CFACTOR = 2
                REBATE = 1
                TPFRofterm = ((TPrate - (TPrate * REBATE / 100) - policyfeerate) * bdm / 1000) / CFACTOR
                TPFRofterm = Math.Round(TPFRofterm)

                D1(4, 0).Value = TPFRofterm

                CFACTOR = 4
                REBATE = 0
                TPFRofterm = ((TPrate - (TPrate * REBATE / 100) - policyfeerate) * bdm / 1000) / CFACTOR
                TPFRofterm = Math.Round(TPFRofterm)

                D1(5, 0).Value = TPFRofterm

                CFACTOR = 12
                REBATE = 0
                TPFRofterm = ((TPrate - (TPrate * REBATE / 100) - policyfeerate) * bdm / 1000) / CFACTOR
                TPFRofterm = Math.Round(TPFRofterm)

                D1(6, 0).Value = TPFRofterm

                CFACTOR = 12
                ' A negative REBATE raises the rate instead. With the same figures, 50 + 2.5 −
                ' 1.25 = 51.25, and 51.25 × 300 / 12 = 1,281.25, rounded to 1,281.
                REBATE = -5
                TPFRofterm = ((TPrate - (TPrate * REBATE / 100) - policyfeerate) * bdm / 1000) / CFACTOR
                TPFRofterm = Math.Round(TPFRofterm)

                D1(7, 0).Value = TPFRofterm
                ' Periodic modes zero slot 8 of groups 0, 2 and 3, so only slots 3 to 7 carry
                ' amounts for those groups.
                D1(8, 0).Value = "0"
                D1(8, 2).Value = "0"
                D1(8, 3).Value = "0"
                dototals()

            Else

                CFACTOR = 1
                REBATE = 0
                TPFRofterm = ((TPrate - (TPrate * REBATE / 100) - policyfeerate) * bdm / 1000) / CFACTOR
                TPFRofterm = Math.Round(TPFRofterm)

                D1(8, 0).Value = TPFRofterm

                D1(7, 0).Value = "0"
                D1(6, 0).Value = "0"
                D1(5, 0).Value = "0"
                D1(4, 0).Value = "0"
                D1(3, 0).Value = "0"
            End If
        End If

        ' Group 1 needs both txtNBD and txtLBD at 18 or more. Otherwise, or in single mode, it is
        ' deselected and slots 2 to 8 are set to "0".
        If Val(txtNBD.Text) < 18 Or Val(txtLBD.Text) < 18 Then
            D1(0, 1).Value = False
            D1(2, 1).Value = "0"
            D1(3, 1).Value = "0"
            D1(4, 1).Value = "0"
            D1(5, 1).Value = "0"
            D1(6, 1).Value = "0"
            D1(7, 1).Value = "0"
            D1(8, 1).Value = "0"
        Else
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                D1(0, 1).Value = False
                D1(2, 1).Value = "0"
                D1(3, 1).Value = "0"
                D1(4, 1).Value = "0"
                D1(5, 1).Value = "0"
                D1(6, 1).Value = "0"
                D1(7, 1).Value = "0"
                D1(8, 1).Value = "0"
            Else
                ' Only a selected group 1 is priced. A deselected one keeps its flag and has slots
                ' 2 to 8 zeroed.
                If D1(0, 1).Value <> False Then

                    Dim tsa As Double
                    tsa = Val(txtSA.Text)
                    ' Group 1's sum is the entered sum capped at 5,000,000, so an entry of
                    ' 6,000,000 prices on 5,000,000.
                    If tsa > 5000000 Then tsa = 5000000
                    If Val(D1(2, 1).Value) = 0 Then D1(2, 1).Value = tsa.ToString
                    ' mult depends on term and premium term. Equal combo texts give 1, and premium
                    ' term 6 with term 10, 15 or 20 gives 1.55, 2.05 or 2.4. Any other pairing
                    ' leaves mult at 0, which makes every group 1 premium 0.
                    Dim mult As Double = 0
                    If ComboPolTerm.Text = ComboPPT.Text Then
                        mult = 1
                    ElseIf Val(ComboPolTerm.Text) = 10 Then
                        If Val(ComboPPT.Text) = 6 Then
                            mult = 1.55
                        End If
                    ElseIf Val(ComboPolTerm.Text) = 15 Then
                        If Val(ComboPPT.Text) = 6 Then
                            mult = 2.05
                        End If
                    ElseIf Val(ComboPolTerm.Text) = 20 Then
                        If Val(ComboPPT.Text) = 6 Then
                            mult = 2.4
                        End If
                    End If

                    If Not Mid(ComboMode.Text, 1, 1) = "S" Then

                        ' Group 1 premiums are sum × mult per thousand with no rebate or loading,
                        ' divided by 1, 2, 4 and 12, and slots 6 and 7 get the same value. With
                        ' sum 1,000,000 and mult 2.05 the results are 2,050, 1,025, 512.5 rounded
                        ' to the even 512, and 170.83 rounded to 171.
                        D1(3, 1).Value = Math.Round(((tsa * mult) / 1000))
                        D1(4, 1).Value = Math.Round(((tsa * mult) / 2000))
                        D1(5, 1).Value = Math.Round(((tsa * mult) / 4000))
                        D1(6, 1).Value = Math.Round(((tsa * mult) / 12000))
                        D1(7, 1).Value = Math.Round(((tsa * mult) / 12000))

                        dototals()

                    Else
                        D1(2, 1).Value = "0"
                        D1(3, 1).Value = "0"
                        D1(4, 1).Value = "0"
                        D1(5, 1).Value = "0"
                        D1(6, 1).Value = "0"
                        D1(7, 1).Value = "0"
                        D1(8, 1).Value = "0"
                    End If

                Else
                    D1(2, 1).Value = "0"
                    D1(3, 1).Value = "0"
                    D1(4, 1).Value = "0"
                    D1(5, 1).Value = "0"
                    D1(6, 1).Value = "0"
                    D1(7, 1).Value = "0"
                    D1(8, 1).Value = "0"

                End If
            End If
        End If

        ' For an unselected group 2, slots 2 to 7 are zeroed here. Slot 8 was already zeroed by
        ' the single-mode step or the periodic-mode step above.
        If D1(0, 2).Value = False Then
            D1(2, 2).Value = "0"
            D1(3, 2).Value = "0"
            D1(4, 2).Value = "0"
            D1(5, 2).Value = "0"
            D1(6, 2).Value = "0"
            D1(7, 2).Value = "0"

        Else
            ' Group 2 needs rate age bd from 18 to 50 and bd plus the term no more than 60. For
            ' example, bd 45 with term 20 gives 65, so the group is deselected in the Else further
            ' down. Failing either test clears the flag and slots 2 to 8.
            If bd < 18 Or bd > 50 Then
                D1(0, 2).Value = False
                D1(8, 2).Value = "0"
                D1(2, 2).Value = "0"
                D1(3, 2).Value = "0"
                D1(4, 2).Value = "0"
                D1(5, 2).Value = "0"
                D1(6, 2).Value = "0"
                D1(7, 2).Value = "0"

            Else
                If (bd + Val(ComboPolTerm.Text)) <= 60 Then

                    ' TRiderRate is read only after caltermriderRate178() has run, and the group 2
                    ' flag is tested again after the call before any pricing.
                    caltermriderRate178()
                    Dim TTPR As Double = Val(D1(3, 1).Value)
                    If D1(0, 2).Value = False Then
                        TTPR = 0
                        D1(2, 2).Value = 0
                        D1(3, 2).Value = 0
                        D1(4, 2).Value = 0
                        D1(5, 2).Value = 0
                        D1(6, 2).Value = 0
                        D1(7, 2).Value = 0
                        dototals()
                    Else
                        ' txtNBD itself must also lie within 18 to 50. If it does not, slots 2 to
                        ' 7 are zeroed but the flag stays set.
                        If Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Then
                            TTPR = 0
                            D1(2, 2).Value = 0
                            D1(3, 2).Value = 0
                            D1(4, 2).Value = 0
                            D1(5, 2).Value = 0
                            D1(6, 2).Value = 0
                            D1(7, 2).Value = 0
                            dototals()
                        Else
                            ' Single mode prices group 2 only for terms 5 to 35, and the periodic
                            ' branch needs 10 to 35. Outside those ranges no group 2 slot is
                            ' written in this block.
                            If (Mid(ComboMode.Text, 1, 1) = "S") And (Val(ComboPolTerm.Text) >= 5 And Val(ComboPolTerm.Text) <= 35) Then
                                If D1(0, 2).Value = True Then
                                    ' A DBNull sum is replaced by 0 so that Val and the "use
                                    ' default" test below treat it as empty.
                                    Dim a1 As Boolean = IsDBNull(D1(2, 2).Value)
                                    If a1 Then
                                        D1(2, 2).Value = 0
                                    End If
                                    ' Sum rules: an empty or zero sum defaults to the entered sum
                                    ' capped at 2,500,000 and cut down to a multiple of 25,000. A
                                    ' sum at or above the entered sum is reset to that same
                                    ' default. A smaller positive sum is capped, set to 0 below
                                    ' 100,000 and cut to a multiple of 25,000, so 187,000 becomes
                                    ' 175,000 and 90,000 becomes 0.
                                    If Val(D1(2, 2).Value) = 0 Then
                                        Dim tsa As Double
                                        tsa = Val(txtSA.Text)
                                        If tsa > 2500000 Then tsa = 2500000
                                        tsa = tsa - tsa Mod 25000
                                        D1(2, 2).Value = tsa
                                        ' Single premium is round(sum × TRiderRate / 1000). For
                                        ' example, 175,000 at rate 2 gives 350.
                                        D1(8, 2).Value = Math.Round(tsa * TRiderRate / 1000)
                                    Else
                                        If Val(D1(2, 2).Value) >= Val(txtSA.Text) Then
                                            Dim tsa As Double
                                            tsa = Val(txtSA.Text)
                                            If tsa > 2500000 Then tsa = 2500000
                                            tsa = tsa - tsa Mod 25000
                                            D1(2, 2).Value = tsa
                                            D1(3, 2).Value = "0"
                                            D1(4, 2).Value = "0"
                                            D1(5, 2).Value = "0"
                                            D1(6, 2).Value = "0"
                                            D1(7, 2).Value = "0"
                                            D1(8, 2).Value = Math.Round(tsa * TRiderRate / 1000)
                                        ElseIf (Val(D1(2, 2).Value) > 0 And Val(D1(2, 2).Value) < Val(txtSA.Text)) Then
                                            Dim tsa As Double
                                            tsa = Val(D1(2, 2).Value)
                                            If tsa > 2500000 Then tsa = 2500000
                                            If tsa < 100000 Then tsa = 0
                                            tsa = tsa - tsa Mod 25000
                                            D1(2, 2).Value = tsa
                                            D1(3, 2).Value = "0"
                                            D1(4, 2).Value = "0"
                                            D1(5, 2).Value = "0"
                                            D1(6, 2).Value = "0"
                                            D1(7, 2).Value = "0"
                                            D1(8, 2).Value = Math.Round(tsa * TRiderRate / 1000)
                                        End If
                                    End If

                                End If
                            ElseIf (D1(0, 2).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35) Then
                                Dim a1 As Boolean = IsDBNull(D1(2, 2).Value)
                                If a1 Then
                                    D1(2, 2).Value = 0
                                End If
                                If Val(D1(2, 2).Value) = 0 Then
                                    Dim tsa As Double
                                    tsa = Val(txtSA.Text)
                                    If tsa > 2500000 Then tsa = 2500000
                                    tsa = tsa - tsa Mod 25000
                                    D1(2, 2).Value = tsa
                                    ' Periodic group 2 premiums are sum × TRiderRate per thousand
                                    ' divided by 1, 2, 4 and 12, with no rebate or loading, and
                                    ' slots 6 and 7 are equal.
                                    D1(3, 2).Value = Math.Round(tsa * TRiderRate / 1000)
                                    D1(4, 2).Value = Math.Round(tsa * TRiderRate / 2000)
                                    D1(5, 2).Value = Math.Round(tsa * TRiderRate / 4000)
                                    D1(6, 2).Value = Math.Round(tsa * TRiderRate / 12000)
                                    D1(7, 2).Value = Math.Round(tsa * TRiderRate / 12000)
                                    dototals()
                                Else
                                    If Val(D1(2, 2).Value) >= Val(txtSA.Text) Then
                                        Dim tsa As Double
                                        tsa = Val(txtSA.Text)
                                        If tsa > 2500000 Then tsa = 2500000
                                        tsa = tsa - tsa Mod 25000
                                        D1(2, 2).Value = tsa
                                        D1(3, 2).Value = Math.Round(tsa * TRiderRate / 1000)
                                        D1(4, 2).Value = Math.Round(tsa * TRiderRate / 2000)
                                        D1(5, 2).Value = Math.Round(tsa * TRiderRate / 4000)
                                        D1(6, 2).Value = Math.Round(tsa * TRiderRate / 12000)
                                        D1(7, 2).Value = Math.Round(tsa * TRiderRate / 12000)
                                        dototals()
                                    ElseIf (Val(D1(2, 2).Value) > 0 And Val(D1(2, 2).Value) < Val(txtSA.Text)) Then
                                        Dim tsa As Double
                                        tsa = Val(D1(2, 2).Value)
                                        If tsa > 2500000 Then tsa = 2500000
                                        If tsa < 100000 Then tsa = 0
                                        tsa = tsa - tsa Mod 25000
                                        D1(2, 2).Value = tsa
                                        D1(3, 2).Value = Math.Round(tsa * TRiderRate / 1000)
                                        D1(4, 2).Value = Math.Round(tsa * TRiderRate / 2000)
                                        D1(5, 2).Value = Math.Round(tsa * TRiderRate / 4000)
                                        D1(6, 2).Value = Math.Round(tsa * TRiderRate / 12000)
                                        D1(7, 2).Value = Math.Round(tsa * TRiderRate / 12000)
                                        dototals()
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' Reached when bd plus the term is above 60. Group 2 is deselected and slots 2
                    ' to 8 are cleared.
                    D1(0, 2).Value = False
                    D1(8, 2).Value = "0"
                    D1(2, 2).Value = "0"
                    D1(3, 2).Value = "0"
                    D1(4, 2).Value = "0"
                    D1(5, 2).Value = "0"
                    D1(6, 2).Value = "0"
                    D1(7, 2).Value = "0"

                End If
            End If
        End If

        ' Group 3 is considered only when txtLBD reads 18 or more. Otherwise the final Else
        ' deselects it and clears slots 2 to 7.
        If Val(txtLBD.Text) >= 18 Then
            Dim TSAIR As Double = 0
            ' prebd records whether group 3 was already deselected on entry, before the age checks
            ' below can deselect it. The closing loop relies on this to tell "off from the start"
            ' apart from "turned off now".
            prebd = (D1(0, 3).Value = False)
            If Not prebd Then
                ' The two age checks run independently, so either one can deselect group 3 and
                ' clear slots 2 to 8. Only the first one calls dototals().
                If bd < 18 Or bd > 50 Then
                    D1(0, 3).Value = False
                    D1(8, 3).Value = "0"
                    D1(2, 3).Value = "0"
                    D1(3, 3).Value = "0"
                    D1(4, 3).Value = "0"
                    D1(5, 3).Value = "0"
                    D1(6, 3).Value = "0"
                    D1(7, 3).Value = "0"
                    dototals()
                End If

                If bd + (Val(ComboPolTerm.Text)) > 60 Then
                    D1(0, 3).Value = False
                    D1(8, 3).Value = "0"
                    D1(2, 3).Value = "0"
                    D1(3, 3).Value = "0"
                    D1(4, 3).Value = "0"
                    D1(5, 3).Value = "0"
                    D1(6, 3).Value = "0"
                    D1(7, 3).Value = "0"
                End If

                Dim premirr As Double = 0
                ' Single-mode group 3 is priced only for terms 10 to 35. Other terms leave its
                ' slots as they were.
                If D1(0, 3).Value = True Then
                    If Mid(ComboMode.Text, 1, 1) = "S" Then
                        If (D1(0, 3).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35) Then
                            Dim a1 As Boolean = IsDBNull(D1(2, 3).Value)
                            If a1 Then
                                D1(2, 3).Value = 0
                            End If
                            ' Group 3 sum rules mirror group 2's, but with a 500,000 cap,
                            ' multiples of 10,000 and a 50,000 floor that applies only to typed
                            ' sums. An entered 734,500 defaults to 500,000, and a typed 47,000
                            ' becomes 40,000 and then 0.
                            If Val(D1(2, 3).Value) = 0 Then
                                TSAIR = Val(txtSA.Text)
                                If TSAIR > 500000 Then TSAIR = 500000
                                If TSAIR Mod 10000 > 0 Then TSAIR = TSAIR - TSAIR Mod 10000
                                ' calcirRate178() runs after the sum is settled and before cirRATE
                                ' is read.
                                calcirRate178()
                                D1(2, 3).Value = TSAIR
                                D1(3, 3).Value = "0"
                                D1(4, 3).Value = "0"
                                D1(5, 3).Value = "0"
                                D1(6, 3).Value = "0"
                                D1(7, 3).Value = "0"
                                ' Single-payment discount on cirRATE by sum: 100,000 to 199,999
                                ' takes 0.25 off, 200,000 or more takes 0.5 off, and smaller sums
                                ' take nothing. The premium is round(sum × (cirRATE − discount) /
                                ' 1000), so 500,000 at cirRATE 4 gives 500 × 3.5 = 1,750.
                                If (TSAIR > 99999 And TSAIR < 200000) Then premirr = 0.25 Else If TSAIR > 199999 Then premirr = 0.5
                                D1(8, 3).Value = Math.Round(((TSAIR * (cirRATE - premirr)) / 1000))
                                dototals()
                            Else
                                If Val(D1(2, 3).Value) >= Val(txtSA.Text) Then
                                    TSAIR = Val(txtSA.Text)
                                    If TSAIR > 500000 Then TSAIR = 500000
                                    If TSAIR Mod 10000 > 0 Then TSAIR = TSAIR - TSAIR Mod 10000
                                    calcirRate178()
                                    If (TSAIR > 99999 And TSAIR < 200000) Then premirr = 0.25 Else If TSAIR > 199999 Then premirr = 0.5
                                    D1(2, 3).Value = TSAIR
                                    D1(2, 3).Value = TSAIR
                                    D1(3, 3).Value = "0"
                                    D1(4, 3).Value = "0"
                                    D1(5, 3).Value = "0"
                                    D1(6, 3).Value = "0"
                                    D1(7, 3).Value = "0"
                                    D1(8, 3).Value = Math.Round(((TSAIR * (cirRATE - premirr)) / 1000))
                                    dototals()
                                ElseIf (Val(D1(2, 3).Value) > 0 And Val(D1(2, 3).Value) < Val(txtSA.Text)) Then
                                    TSAIR = Val(D1(2, 3).Value)
                                    If TSAIR > 500000 Then TSAIR = 500000
                                    If TSAIR Mod 10000 > 0 Then TSAIR = TSAIR - TSAIR Mod 10000
                                    If TSAIR < 50000 Then TSAIR = 0
                                    calcirRate178()
                                    If (TSAIR > 99999 And TSAIR < 200000) Then premirr = 0.25 Else If TSAIR > 199999 Then premirr = 0.5
                                    D1(2, 3).Value = TSAIR
                                    D1(2, 3).Value = TSAIR
                                    D1(3, 3).Value = "0"
                                    D1(4, 3).Value = "0"
                                    D1(5, 3).Value = "0"
                                    D1(6, 3).Value = "0"
                                    D1(7, 3).Value = "0"
                                    D1(8, 3).Value = Math.Round(((TSAIR * (cirRATE - premirr)) / 1000))
                                    dototals()
                                End If
                            End If
                        End If
                    End If
                End If

                If D1(0, 3).Value = True Then
                    ' Periodic modes check group 3 against txtNBD. An age outside 18 to 50, or an
                    ' age plus term above 60, zeroes slots 2 to 7 but leaves the flag set.
                    If Not Mid(ComboMode.Text, 1, 1) = "S" Then
                        If Val(txtNBD.Text) < 18 Or Val(txtNBD.Text) > 50 Or (Val(txtNBD.Text) + Val(ComboPolTerm.Text)) > 60 Then
                            TSAIR = 0
                            D1(2, 3).Value = "0"
                            D1(3, 3).Value = "0"
                            D1(4, 3).Value = "0"
                            D1(5, 3).Value = "0"
                            D1(6, 3).Value = "0"
                            D1(7, 3).Value = "0"
                            dototals()
                        Else
                            If (D1(0, 3).Value = True And Val(ComboPolTerm.Text) >= 10 And Val(ComboPolTerm.Text) <= 35) Then
                                Dim a1 As Boolean = IsDBNull(D1(2, 3).Value)
                                If a1 Then
                                    D1(2, 3).Value = 0
                                End If
                                If Val(D1(2, 3).Value) = 0 Then
                                    TSAIR = Val(txtSA.Text)
                                    If TSAIR > 500000 Then TSAIR = 500000
                                    If TSAIR Mod 10000 > 0 Then TSAIR = TSAIR - TSAIR Mod 10000
                                    calcirRate178()
                                    D1(2, 3).Value = TSAIR
                                    ' Periodic group 3 premiums: slot 3 uses the rate less 2% over
                                    ' 1,000, slot 4 less 1% over 2,000, slot 5 over 4,000, slot 6
                                    ' over 12,000, and slot 7 plus 5% over 12,000. There is no
                                    ' sum-band discount here. At sum 300,000 and cirRATE 5 this
                                    ' gives 1,470; 742.5 rounded to the even 742; 375; 125; and
                                    ' 131.25 rounded to 131.
                                    D1(3, 3).Value = Math.Round(((TSAIR * (cirRATE - ((cirRATE * 2) / 100))) / 1000))
                                    D1(4, 3).Value = Math.Round(((TSAIR * (cirRATE - ((cirRATE * 1) / 100))) / 2000))
                                    D1(5, 3).Value = Math.Round(((TSAIR * cirRATE) / 4000))
                                    D1(6, 3).Value = Math.Round(((TSAIR * cirRATE) / 12000))
                                    D1(7, 3).Value = Math.Round(((TSAIR * (cirRATE + ((cirRATE * 5) / 100))) / 12000))
                                    dototals()
                                Else
                                    If Val(D1(2, 3).Value) >= Val(txtSA.Text) Then
                                        TSAIR = Val(txtSA.Text)
                                        If TSAIR > 500000 Then TSAIR = 500000
                                        If TSAIR Mod 10000 > 0 Then TSAIR = TSAIR - TSAIR Mod 10000
                                        calcirRate178()
                                        D1(2, 3).Value = TSAIR
                                        D1(3, 3).Value = Math.Round(((TSAIR * (cirRATE - ((cirRATE * 2) / 100))) / 1000))
                                        D1(4, 3).Value = Math.Round(((TSAIR * (cirRATE - ((cirRATE * 1) / 100))) / 2000))
                                        D1(5, 3).Value = Math.Round(((TSAIR * cirRATE) / 4000))
                                        D1(6, 3).Value = Math.Round(((TSAIR * cirRATE) / 12000))
                                        D1(7, 3).Value = Math.Round(((TSAIR * (cirRATE + ((cirRATE * 5) / 100))) / 12000))
                                        dototals()
                                    ElseIf (Val(D1(2, 3).Value) > 0 And Val(D1(2, 3).Value) < Val(txtSA.Text)) Then
                                        TSAIR = Val(D1(2, 3).Value)
                                        If TSAIR > 500000 Then TSAIR = 500000
                                        If TSAIR Mod 10000 > 0 Then TSAIR = TSAIR - TSAIR Mod 10000
                                        If TSAIR < 50000 Then TSAIR = 0
                                        calcirRate178()
                                        D1(2, 3).Value = TSAIR
                                        D1(3, 3).Value = Math.Round(((TSAIR * (cirRATE - ((cirRATE * 2) / 100))) / 1000))
                                        D1(4, 3).Value = Math.Round(((TSAIR * (cirRATE - ((cirRATE * 1) / 100))) / 2000))
                                        D1(5, 3).Value = Math.Round(((TSAIR * cirRATE) / 4000))
                                        D1(6, 3).Value = Math.Round(((TSAIR * cirRATE) / 12000))
                                        D1(7, 3).Value = Math.Round(((TSAIR * (cirRATE + ((cirRATE * 5) / 100))) / 12000))
                                        dototals()

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If


            End If

        Else
            ' With txtLBD under 18, group 3 is forced off and slots 2 to 7 are cleared, and prebd
            ' stays False.
            D1(0, 3).Value = False
            D1(2, 3).Value = "0"
            D1(3, 3).Value = "0"
            D1(4, 3).Value = "0"
            D1(5, 3).Value = "0"
            D1(6, 3).Value = "0"
            D1(7, 3).Value = "0"
            dototals()

        End If

        ' Group 4 is handled in one or two passes. On the first pass err3 is False and the guarded
        ' tests apply. When group 4 is eligible (cpwb True), pricing is skipped and err3 is set.
        ' The second pass then bypasses every guard, resets err3 and prices. Every path finishes
        ' at the Exit Sub in the nested loops below.
        Do
            ' On the first pass this block is entered only when group 3 was selected on entry
            ' (prebd False). That includes every case where txtLBD is under 18.
            If Not (Not err3 AndAlso prebd) Then
                If (Not err3) Then
                    If Val(txtLBD.Text) > 17 Then
                        ' prebd3 records whether group 3 ended up deselected after the checks
                        ' above.
                        prebd3 = (D1(0, 3).Value = False)
                    End If
                End If
                ' Group 4 is handled only while group 3 is still selected, or when txtLBD is under
                ' 18, because prebd3 is then never set and stays False.
                If Not (Not err3 AndAlso prebd3) Then
                    If (Not err3) Then
                        If (Val(txtLBD.Text) < 18) Then
                            ' When txtLBD is under 18, group 4's name slot is set to "CH-PWB".
                            D1(1, 4).Value = "CH-PWB"
                        End If
                    End If
                    ' Single mode always deselects group 4 and clears slots 2 to 7.
                    If (Not err3 AndAlso Mid(ComboMode.Text, 1, 1) = "S") Then
                        D1(0, 4).Value = False
                        D1(2, 4).Value = "0"
                        D1(3, 4).Value = "0"
                        D1(4, 4).Value = "0"
                        D1(5, 4).Value = "0"
                        D1(6, 4).Value = "0"
                        D1(7, 4).Value = "0"
                        dototals()
                    ElseIf Not (Not err3 AndAlso D1(0, 4).Value = False) Then
                        If (Not err3) Then
                            If D1(0, 4).Value = True Then
                                If D1(0, 3).Value = True Then
                                    ' With group 3 selected, group 4 is eligible only for txtNBD
                                    ' from 18 to 55. An ineligible age deselects group 4 and sets
                                    ' pwbcal, which skips pricing.
                                    cpwb = (Val(txtNBD.Text) > 17 And Val(txtNBD.Text) < 56)
                                    If Not cpwb Then
                                        D1(0, 4).Value = False
                                        dototals()
                                        pwbcal = True
                                    End If
                                End If
                            End If
                        End If

                        ' First-pass pricing happens only when cpwb and pwbcal are both False,
                        ' which here means group 3 is not selected. An eligible cpwb defers
                        ' pricing to the second pass.
                        If Not (Not err3 AndAlso cpwb) Then
                            If Not (Not err3 AndAlso pwbcal) Then
                                err3 = False
                                calPWBRate178()
                                ' Group 4 premiums are PWBRate percent of the sum of groups 0, 1
                                ' and 2 in the same slot. For txtNBD under 18, slot 3 takes 2% off
                                ' the rate, slot 4 takes 1% off and slot 7 adds 5%. For example, a
                                ' slot 3 total of 20,000 at PWBRate 3 gives 20,000 × 2.94 / 100 =
                                ' 588.
                                If Val(txtNBD.Text) < 18 Then
                                    Dim prevannualis As Double
                                    prevannualis = Val(D1(3, 0).Value) + Val(D1(3, 1).Value) + Val(D1(3, 2).Value)
                                    D1(3, 4).Value = Math.Round(prevannualis * (PWBRate - ((PWBRate * 0.02))) / 100)
                                    prevannualis = Val(D1(4, 0).Value) + Val(D1(4, 1).Value) + Val(D1(4, 2).Value)
                                    D1(4, 4).Value = Math.Round(prevannualis * (PWBRate - ((PWBRate * 0.01))) / 100)
                                    prevannualis = Val(D1(5, 0).Value) + Val(D1(5, 1).Value) + Val(D1(5, 2).Value)
                                    D1(5, 4).Value = Math.Round(prevannualis * (PWBRate) / 100)
                                    prevannualis = Val(D1(6, 0).Value) + Val(D1(6, 1).Value) + Val(D1(6, 2).Value)
                                    D1(6, 4).Value = Math.Round(prevannualis * (PWBRate) / 100)
                                    prevannualis = Val(D1(7, 0).Value) + Val(D1(7, 1).Value) + Val(D1(7, 2).Value)
                                    D1(7, 4).Value = Math.Round(prevannualis * (PWBRate + (PWBRate * 0.05)) / 100)
                                ElseIf D1(0, 3).Value <> True Then
                                    D1(2, 4).Value = "0"
                                    D1(3, 4).Value = "0"
                                    D1(4, 4).Value = "0"
                                    D1(5, 4).Value = "0"
                                    D1(6, 4).Value = "0"
                                    D1(7, 4).Value = "0"
                                Else
                                    ' With group 3 selected (the second-pass case), only slot 7 is
                                    ' loaded by 5%, and slots 3 and 4 get no reduction. The same
                                    ' 20,000 at PWBRate 3 gives 600.
                                    Dim fyra As Double
                                    fyra = Val(D1(3, 0).Value) + Val(D1(3, 1).Value) + Val(D1(3, 2).Value)
                                    D1(3, 4).Value = Math.Round(fyra * (PWBRate) / 100)
                                    Dim fyrb As Double
                                    fyrb = Val(D1(4, 0).Value) + Val(D1(4, 1).Value) + Val(D1(4, 2).Value)
                                    D1(4, 4).Value = Math.Round(fyrb * (PWBRate) / 100)
                                    Dim fyrc As Double
                                    fyrc = Val(D1(5, 0).Value) + Val(D1(5, 1).Value) + Val(D1(5, 2).Value)
                                    D1(5, 4).Value = Math.Round(fyrc * (PWBRate) / 100)
                                    Dim fyrd As Double
                                    fyrd = Val(D1(6, 0).Value) + Val(D1(6, 1).Value) + Val(D1(6, 2).Value)
                                    D1(6, 4).Value = Math.Round(fyrd * (PWBRate) / 100)
                                    Dim fyre As Double
                                    fyre = Val(D1(7, 0).Value) + Val(D1(7, 1).Value) + Val(D1(7, 2).Value)
                                    D1(7, 4).Value = Math.Round(fyre * (PWBRate + (PWBRate * 0.05)) / 100)
                                End If
                                dototals()
                            End If
                        End If
                    Else
                        D1(2, 4).Value = "0"
                        D1(3, 4).Value = "0"
                        D1(4, 4).Value = "0"
                        D1(5, 4).Value = "0"
                        D1(6, 4).Value = "0"
                        D1(7, 4).Value = "0"
                        dototals()
                    End If
                End If
            End If

            ' With cpwb False, the nested loops run a few times at most and end at Exit Sub. If
            ' group 3 was turned off during this call (prebd3 True), group 4 is deselected and
            ' cleared first. If group 3 was off on entry (prebd True), slots 2 to 7 of group 3 and
            ' group 4 are cleared before returning.
            If Not cpwb Then
                Do
                    If Not prebd3 Then
                        Do
                            If Not prebd Then
                                pwbcal = False
                                Exit Sub
                            End If
                            prebd = False
                            D1(2, 3).Value = "0"
                            D1(3, 3).Value = "0"
                            D1(4, 3).Value = "0"
                            D1(5, 3).Value = "0"
                            D1(6, 3).Value = "0"
                            D1(7, 3).Value = "0"
                            D1(0, 4).Value = False
                            D1(2, 4).Value = "0"
                            D1(3, 4).Value = "0"
                            D1(4, 4).Value = "0"
                            D1(5, 4).Value = "0"
                            D1(6, 4).Value = "0"
                            D1(7, 4).Value = "0"
                            dototals()
                        Loop
                    End If
                    prebd3 = False
                    D1(0, 4).Value = False
                    D1(2, 4).Value = "0"
                    D1(3, 4).Value = "0"
                    D1(4, 4).Value = "0"
                    D1(5, 4).Value = "0"
                    D1(6, 4).Value = "0"
                    D1(7, 4).Value = "0"
                    dototals()
                    pwbcal = True
                Loop While pwbcal
            End If
            ' Reached only when cpwb was True. Group 4 is reselected, cpwb is cleared and err3 is
            ' set, so the loop makes its second, pricing pass.
            cpwb = False
            D1(0, 4).Value = True
            err3 = True
        Loop While err3
    End Sub

End Class
