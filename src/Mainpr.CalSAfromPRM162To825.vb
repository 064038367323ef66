' Converts an entered premium into a sum assured for plan 162, 165 or 825, reading inputs from
' form controls and writing the results back to them. For plan 162 it reads a tabular rate from
' the rates database into TPrate, then searches upward for a sum assured in steps of 1,000,000,
' 500,000, 100,000 and 5,000. Each step is checked by recomputing the installment premium with
' mode discounts and a large-sum rebate. It writes the sum and premium back and then calls
' CalMaturityAmount. The 165 and 825 routines set the sum assured to 250 times the premium,
' validate and cap the loyalty addition rate, empty the plan 165 working-sheet table and then call
' CalmatVal165 with the policy term.
Imports System.Management
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Net.Mail


Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the smallest sum assured, to within 5,000, whose rounded installment premium reaches
    ''' the premium typed in txtPrm. Each pass refines the previous one: a loop stops at the first
    ''' sum whose premium meets the target, and stepping back by one step leaves a sum that is still
    ''' below it for the next, finer loop.
    ''' </summary>
    Private Sub CalSAfromPRM162()
        Dim plancode As String = txtPlanCode.Text
        ' The implicit conversion of the combo text to Integer throws if the text is not numeric,
        ' before any database work starts.
        Dim PolicyTerm As Integer = ComboPolTerm.Text
        Dim PremiumPayingTerm As Integer = ComboPPT.Text
        Dim Premiumpayingmode As String = ComboMode.Text
        Dim Age As Integer = 0
        Dim Sum As Double = 0
        ' Val reads only the leading numeric part of the text, so text that is not a number gives
        ' a target of 0.
        Dim PremiumPaying As Double = Val(txtPrm.Text)
        Dim NoOfInstallment As Integer
        Dim SAcalculated As String
        Dim CalSarate As Double
        Dim CalqLA_REbate As Integer
        Dim beforeCommutationLaPercentage As Integer
        Dim CalqDISC As Double
        Dim Calinstallment As Integer

        Dim CalqLA_REbate162 As Integer
        Dim beforeCommutationLaPercentage162 As Integer
        Dim CalqDISC162 As Double
        Dim Calinstallmen162 As Double

        Dim temp As Double

        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Dim rd As OleDb.OleDbDataReader
        Dim sql As String
        Dim strings() As String

        '=================================PLAN162==================
        If plancode = "162" Then
            ' Only plan 162 sets a starting base and an age. For any other code the search starts
            ' from 0 with age 0.
            Sum = 495000
            Age = Val(txtNBD.Text)
        End If

        ' getting TPrate from Table====================
        strings = {"select rate from TPrates where planno=", Val(plancode), "and term =", PolicyTerm, " and premterm =", PremiumPayingTerm, " and age=", Age}
        sql = String.Concat(strings)

        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Open Then
            conn.Close()
        End If
        conn.Open()
        cmd = New OleDb.OleDbCommand(sql, conn)
        rd = cmd.ExecuteReader
        rd.Read()
        ' TPrate is not declared in this method, so it is reset first. Without a matching row it
        ' stays 0 instead of keeping a rate from an earlier call.
        TPrate = 0

        If rd.HasRows Then
            TPrate = rd("rate")
        End If

        conn.Close()
        conn.Dispose()
        conn = Nothing
        cmd.Dispose()
        cmd = Nothing
        '==============================================
        'SecondSum
        While (temp < PremiumPaying)
            Sum = Sum + 1000000
            NoOfInstallment = 0
            ' Installments per year come from the first letter of the mode: Y and S give 1, H
            ' gives 2, Q gives 4 and M gives 12.
            If (Mid(ComboMode.Text, 1, 1) = "Y") Then
                NoOfInstallment = 1
            Else
                If (Mid(ComboMode.Text, 1, 1) = "S") Then
                    NoOfInstallment = 1
                Else
                    If (Mid(ComboMode.Text, 1, 1) = "H") Then
                        NoOfInstallment = 2
                    Else
                        If (Mid(ComboMode.Text, 1, 1) = "Q") Then
                            NoOfInstallment = 4
                        Else
                            If (Mid(ComboMode.Text, 1, 1) = "M") Then
                                NoOfInstallment = 12
                            End If
                        End If
                    End If
                End If
            End If
            CalqLA_REbate = 0
            beforeCommutationLaPercentage = 0

            '===========For 162====================
            If (plancode = "162") Then
                ' The mode discount is a percentage of the rate: yearly 2, half-yearly 1, and 0
                ' for the other modes.
                If (Mid(ComboMode.Text, 1, 1) = "Y") Then
                    CalqDISC = 2
                Else
                    If (Mid(ComboMode.Text, 1, 1) <> "H") Then
                        ' This check is only reached for modes not starting with Y or H. A mode
                        ' starting with "Mon" gets -5, which raises the rate by 5 percent instead
                        ' of lowering it.
                        If (Mid(ComboMode.Text, 1, 3) = "Mon") Then
                            CalqDISC = -5
                        Else
                            CalqDISC = 0
                        End If
                    Else
                        CalqDISC = 1
                    End If
                End If
            End If

            ' For sums of 5,000,000 or more, 0.5 is taken off the rate per thousand. The
            ' per-thousand premium therefore drops at that threshold.
            If (Mid(ComboMode.Text, 1, 1) = "S") Then
                If Sum >= 5000000 Then
                    Calinstallmen162 = 2
                Else
                    Calinstallmen162 = 0
                End If
            Else
                If Sum >= 5000000 Then
                    Calinstallmen162 = 0.5
                Else
                    Calinstallmen162 = 0
                End If
            End If
            ' This overrides the branch above, so a single-premium mode never gets the rebate.
            If (Mid(ComboMode.Text, 1, 1) = "S") Then
                Calinstallmen162 = 0
            End If
            ' Premium is the rate per thousand of sum assured, less the discount and the rebate,
            ' spread over the installments. For example, with rate 50, yearly mode and a sum of
            ' 615,000: (50 - 1 - 0) * 615 = 30,135.
            temp = (TPrate - ((TPrate * CalqDISC) / 100) - Calinstallmen162) * Sum / 1000
            temp = Round(temp / NoOfInstallment)
        End While
        ' This steps back to the last sum that was still below the target, or to the 495,000 base
        ' if the first step already met it.
        Sum = Sum - 1000000
        temp = 0
        'thirdsum
        Do
            ' This is a refinement within one million. Do...Loop runs the body before testing, so
            ' the reset of temp to 0 cannot skip it.
            Sum = Sum + 500000
            NoOfInstallment = 0
            If (Mid(ComboMode.Text, 1, 1) = "Y") Then
                NoOfInstallment = 1
            Else
                If (Mid(ComboMode.Text, 1, 1) = "S") Then
                    NoOfInstallment = 1
                Else
                    If (Mid(ComboMode.Text, 1, 1) = "H") Then
                        NoOfInstallment = 2
                    Else
                        If (Mid(ComboMode.Text, 1, 1) = "Q") Then
                            NoOfInstallment = 4
                        Else
                            If (Mid(ComboMode.Text, 1, 1) = "M") Then
                                NoOfInstallment = 12
                            End If
                        End If
                    End If
                End If
            End If
            CalqLA_REbate162 = 0
            beforeCommutationLaPercentage162 = 0

            '===========For 162====================
            If (plancode = "162") Then
                If (Mid(ComboMode.Text, 1, 1) = "Y") Then
                    CalqDISC162 = 2
                Else
                    If (Mid(ComboMode.Text, 1, 1) <> "H") Then
                        If (Mid(ComboMode.Text, 1, 3) = "Mon") Then
                            CalqDISC162 = -5
                        Else
                            CalqDISC162 = 0
                        End If
                    Else
                        CalqDISC162 = 1
                    End If
                End If
            End If
            If (Mid(ComboMode.Text, 1, 1) = "S") Then
                If Sum >= 5000000 Then
                    Calinstallmen162 = 2
                Else
                    Calinstallmen162 = 0
                End If
            Else
                If Sum >= 5000000 Then
                    Calinstallmen162 = 0.5
                Else
                    Calinstallmen162 = 0
                End If
            End If
            If (Mid(ComboMode.Text, 1, 1) = "S") Then
                Calinstallmen162 = 0
            End If
            temp = (TPrate - ((TPrate * CalqDISC162) / 100) - Calinstallmen162) * Sum / 1000
            ' If the mode's first letter is none of Y, S, H, Q or M, NoOfInstallment stays 0 here.
            temp = Round(temp / NoOfInstallment)
        Loop While (temp < PremiumPaying)
        'forth sum
        Sum = Sum - 500000

        ' The previous loop overshot by one 500,000 step, which has just been removed. This pass
        ' covers that half-million in 100,000 steps.
        temp = 0
        Do
            Sum = Sum + 100000
            NoOfInstallment = 0
            If (Mid(ComboMode.Text, 1, 1) = "Y") Then
                NoOfInstallment = 1
            Else
                If (Mid(ComboMode.Text, 1, 1) = "S") Then
                    NoOfInstallment = 1
                Else
                    If (Mid(ComboMode.Text, 1, 1) = "H") Then
                        NoOfInstallment = 2
                    Else
                        If (Mid(ComboMode.Text, 1, 1) = "Q") Then
                            NoOfInstallment = 4
                        Else
                            If (Mid(ComboMode.Text, 1, 1) = "M") Then
                                NoOfInstallment = 12
                            End If
                        End If
                    End If
                End If
            End If
            CalqLA_REbate162 = 0
            beforeCommutationLaPercentage162 = 0

            '===========For 162====================
            If (plancode = "162") Then
                If (Mid(ComboMode.Text, 1, 1) = "Y") Then
                    CalqDISC162 = 2
                Else
                    If (Mid(ComboMode.Text, 1, 1) <> "H") Then
                        If (Mid(ComboMode.Text, 1, 3) = "Mon") Then
                            CalqDISC162 = -5
                        Else
                            CalqDISC162 = 0
                        End If
                    Else
                        CalqDISC162 = 1
                    End If
                End If
            End If
            If (Mid(ComboMode.Text, 1, 1) = "S") Then
                If Sum >= 5000000 Then
                    Calinstallmen162 = 2
                Else
                    Calinstallmen162 = 0
                End If
            Else
                If Sum >= 5000000 Then
                    Calinstallmen162 = 0.5
                Else
                    Calinstallmen162 = 0
                End If
            End If
            If (Mid(ComboMode.Text, 1, 1) = "S") Then
                Calinstallmen162 = 0
            End If
            temp = (TPrate - ((TPrate * CalqDISC162) / 100) - Calinstallmen162) * Sum / 1000
            temp = Round(temp / NoOfInstallment)
        Loop While (temp < PremiumPaying)
        'fifth sum
        Sum = Sum - 100000

        temp = 0
        Do
            ' This is the final 5,000 grid. With target 30,000 and a per-thousand premium of 49,
            ' it stops at 615,000 (30,135), because 610,000 gives only 29,890.
            Sum = Sum + 5000
            NoOfInstallment = 0
            If (Mid(ComboMode.Text, 1, 1) = "Y") Then
                NoOfInstallment = 1
            Else
                If (Mid(ComboMode.Text, 1, 1) = "S") Then
                    NoOfInstallment = 1
                Else
                    If (Mid(ComboMode.Text, 1, 1) = "H") Then
                        NoOfInstallment = 2
                    Else
                        If (Mid(ComboMode.Text, 1, 1) = "Q") Then
                            NoOfInstallment = 4
                        Else
                            If (Mid(ComboMode.Text, 1, 1) = "M") Then
                                NoOfInstallment = 12
                            End If
                        End If
                    End If
                End If
            End If
            CalqLA_REbate162 = 0
            beforeCommutationLaPercentage162 = 0

            '===========For 162====================
            If (plancode = "162") Then
                If (Mid(ComboMode.Text, 1, 1) = "Y") Then
                    CalqDISC162 = 2
                Else
                    If (Mid(ComboMode.Text, 1, 1) <> "H") Then
                        If (Mid(ComboMode.Text, 1, 3) = "Mon") Then
                            CalqDISC162 = -5
                        Else
                            CalqDISC162 = 0
                        End If
                    Else
                        CalqDISC162 = 1
                    End If
                End If
            End If
            ' The rebate is cleared before it is recomputed. The branches below set it on every
            ' path anyway.
            Calinstallmen162 = 0
            If (Mid(ComboMode.Text, 1, 1) = "S") Then
                If Sum >= 5000000 Then
                    Calinstallmen162 = 2
                Else
                    Calinstallmen162 = 0
                End If
            Else
                If Sum >= 5000000 Then
                    Calinstallmen162 = 0.5
                Else
                    Calinstallmen162 = 0
                End If
            End If
            If (Mid(ComboMode.Text, 1, 1) = "S") Then
                Calinstallmen162 = 0
            End If
            temp = (TPrate - ((TPrate * CalqDISC162) / 100) - Calinstallmen162) * Sum / 1000
            temp = Round(temp / NoOfInstallment)
        Loop While (temp < PremiumPaying)

        ' The displayed premium is replaced by the computed one, which is the first grid value at
        ' or above the entered amount. A second run would start from that value.
        txtSA.Text = Sum
        txtPrm.Text = temp

        ' This runs only after txtSA and txtPrm hold the new values, so the maturity calculation
        ' sees the result of the search.
        CalMaturityAmount()

    End Sub

    ''' <summary>
    ''' This uses a fixed ratio instead of a rate search. It prepares the loyalty addition rate and
    ''' the working table, then hands off to CalmatVal165.
    ''' </summary>
    Private Sub calSAfromPRM165()
        txtFABrate.Text = 0

        '=========================2/3/2014==============================================================================
        Dim plancode As String = txtPlanCode.Text
        ' These conversions run before the sum assured is set, so a non-numeric term or premium
        ' term throws early.
        Dim PolicyTerm As Integer = ComboPolTerm.Text
        Dim PremiumPayingTerm As Integer = ComboPPT.Text
        Dim Premiumpayingmode As String = ComboMode.Text
        Dim Age As Integer = Val(txtNBD.Text)

        ' The sum assured is 250 times the premium, for example 12,000 gives 3,000,000. It is set
        ' before the rate is validated, so it stays changed even on the invalid-rate path.
        txtSA.Text = Val(txtPrm.Text) * 250
        cbLA.CheckState = CheckState.Checked

        ' A blank rate is treated as 0 so that the numeric check below accepts it.
        If txtLArate.Text = "" Then
            txtLArate.Text = "0"
        End If
        txtLArate.Enabled = True
        If IsNumeric(txtLArate.Text) Then
            ' Rates above 10 are clamped to 10 and the user is told. Rates of 10 or less pass
            ' unchanged.
            If CDbl(txtLArate.Text) > 10 Then
                MsgBox("La rate reduced to 10")
                txtLArate.Text = "10"
            End If

            Dim str As String
            ' Every row of the working-sheet table is deleted before CalmatVal165 is called, so no
            ' rows from an earlier calculation remain.
            str = "Delete from plan165workingsheetNEW"
            Dim dcon As OleDb.OleDbConnection
            dcon = New OleDb.OleDbConnection(m.strConnAgent)
            If dcon.State = ConnectionState.Closed Then
                dcon.Open()
            End If
            Dim dcommand As OleDb.OleDbCommand
            dcommand = New OleDb.OleDbCommand(str, dcon)
            dcommand.ExecuteNonQuery()
            dcommand.Dispose()
            dcommand = Nothing
            dcon.Close()
            dcon.Dispose()
            dcon = Nothing

            Dim CalPlanType As String
            CalPlanType = txtNBD.Text & ComboPolTerm.Text
            ' Val turns the policy term text into a number for CalmatVal165.
            CalmatVal165(Val(ComboPolTerm.Text))
            loyaltyPercentage.Text = "PRM%"

            loyaltyPercentage.Visible = True
        Else
            ' A non-numeric rate stops here. The table is not cleared and CalmatVal165 is not
            ' called.
            MsgBox("Loyalty Addition Rate is invalid", MsgBoxStyle.Information, m.strCompany)
            txtLArate.Focus()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' This follows the same steps as calSAfromPRM165: 250 times the premium, a rate capped at 10,
    ''' clearing the same plan 165 working table, and calling CalmatVal165.
    ''' </summary>
    Private Sub calSAfromPRM825()
        txtFABrate.Text = 0
        Dim plancode As String = 165
        Dim PolicyTerm As Integer = ComboPolTerm.Text
        Dim PremiumPayingTerm As Integer = ComboPPT.Text
        Dim Premiumpayingmode As String = ComboMode.Text

        Dim Age As Integer = Val(txtNBD.Text)

        ' Plan 825 uses the same multiplier of 250 as plan 165.
        txtSA.Text = Val(txtPrm.Text) * 250
        cbLA.CheckState = CheckState.Checked

        If txtLArate.Text = "" Then
            txtLArate.Text = "0"
        End If
        txtLArate.Enabled = True
        If IsNumeric(txtLArate.Text) Then
            If CDbl(txtLArate.Text) > 10 Then
                MsgBox("La rate reduced to 10")
                txtLArate.Text = "10"
            End If

            Dim str As String
            str = "Delete from plan165workingsheetNEW"
            Dim dcon As OleDb.OleDbConnection
            dcon = New OleDb.OleDbConnection(m.strConnAgent)
            If dcon.State = ConnectionState.Closed Then
                dcon.Open()
            End If
            Dim dcommand As OleDb.OleDbCommand
            dcommand = New OleDb.OleDbCommand(str, dcon)
            dcommand.ExecuteNonQuery()
            dcommand.Dispose()
            dcommand = Nothing
            dcon.Close()
            dcon.Dispose()
            dcon = Nothing
            Dim CalPlanType As String
            CalPlanType = txtNBD.Text & ComboPolTerm.Text
            CalmatVal165(Val(ComboPolTerm.Text))
            loyaltyPercentage.Text = "PRM%"

            loyaltyPercentage.Visible = True
        Else
            MsgBox("Loyalty Addition Rate is invalid", MsgBoxStyle.Information, m.strCompany)
            txtLArate.Focus()
            Exit Sub
        End If
    End Sub

End Class
