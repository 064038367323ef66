' Looks up a rate into PWBRate and searches for the sum assured that reaches a target maturity
' amount, reading inputs from the form's controls. Each rate routine reads age, term and
' premium-paying term, then builds a query against tables reached through m.strConnXLDB. It keeps
' the first row's rate, or 0 when nothing matches. The search routines raise the sum assured in
' steps of 500000, then 100000, then 5000. Each candidate is written into txtSA before
' CalBonusRate and the maturity formula run, because the formula reads the candidate back from
' txtSA. The routines then write the final sum and sum assured back to the form.
Option Explicit On
Option Compare Binary
Imports PdfSharp.Pdf
Imports System.Data.OleDb
Imports System.Net.Mail
Imports PdfSharp.Drawing
Imports System.Management
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ages below 20 are raised to 20. The premium term is fixed at 100 unless the plan code's
    ''' numeric value is 48, when ComboPPT is used. For example, age 17, term 20 and plan 14 query
    ''' age=20, term=20, premterm=100.
    ''' </summary>
    Private Sub calPWBRate()
        Dim PolTerm, ppt As Integer
        Dim age As Integer
        PolTerm = Val(ComboPolTerm.Text)
        
        ppt = 100
        age = Val(txtNBD.Text)
        If age < 20 Then
            age = 20
        End If
        Dim sql As String = ""
        If Val(txtPlanCode.Text) <> 48 Then
           
            sql = "select Rate from PWBratesNEW where  age =" & age & " and term=" & PolTerm & " and premterm= 100"
        Else
            ppt = Val(ComboPPT.Text)
            sql = "select Rate from PWBratesNEW where  age =" & age & " and term=" & PolTerm & " and premterm= " & ppt


        End If
        Dim CN As New OleDbConnection(m.strConnXLDB)
        If CN.State = ConnectionState.Open Then
            CN.Close()
        End If
        CN.Open()
        Dim CMD As New OleDbCommand(sql, CN)
        Dim MyReader As OleDbDataReader
        MyReader = CMD.ExecuteReader()
        ' Only the first row is read; if the query returns no rows, PWBRate keeps the 0 set just
        ' below.
        MyReader.Read()
        PWBRate = 0
        If MyReader.HasRows Then
            PWBRate = MyReader("rate")
        End If
        CN.Close()
        CN.Dispose()
        CN = Nothing
        CMD.Dispose()
        CMD = Nothing

    End Sub
    ''' <summary>
    ''' There is no age floor here. When the premium-paying term equals the policy term it is stored
    ''' as 100, matching the single-premium-term rows of PWBratesNEW; for example, ppt 15 with term
    ''' 15 queries premterm=100.
    ''' </summary>
    Private Sub calPWBRate168()
        Dim PolTerm, ppt As Integer
        Dim age As Integer
        PolTerm = Val(ComboPolTerm.Text)
        ppt = Val(ComboPPT.Text)
        age = Val(txtNBD.Text)
        Dim sql As String = ""
        If ppt = PolTerm Then
            ppt = 100
        End If
        sql = "select Rate from PWBratesNEW where  age =" & age & " and term=" & PolTerm & " and premterm= " & ppt
        Dim CN As New OleDbConnection(m.strConnXLDB)
        If CN.State = ConnectionState.Open Then
            CN.Close()
        End If
        CN.Open()
        Dim CMD As New OleDbCommand(sql, CN)
        Dim MyReader As OleDbDataReader
        MyReader = CMD.ExecuteReader()
        MyReader.Read()
        PWBRate = 0
        If MyReader.HasRows Then
            PWBRate = MyReader("rate")
        End If
        CN.Close()
        CN.Dispose()
        CN = Nothing
        CMD.Dispose()
        CMD = Nothing

    End Sub

    Private Sub calPWBRate178()
        Dim PolTerm, ppt As Integer
        Dim age As Integer
        PolTerm = Val(ComboPolTerm.Text)
        ppt = Val(ComboPPT.Text)
        age = Val(txtNBD.Text)
        Dim sql As String = ""
        ' Ages below 19 switch to the age in txtNBD2 and to PWB_rates_178, whose rate sits in a
        ' column per age band rather than in a row per age.
        If Val(txtNBD.Text) < 19 Then
            age = Val(txtNBD2.Text)
            ppt = Val(ComboPPT.Text)
            If ppt <> 6 Then
                If ppt = PolTerm Then
                    ' The bands are 0-25, 26-30, 31-35, 36-40, 41-45, 46-50 and 51-55; for
                    ' example, age 33 selects age3135 for the row whose duration equals the term.
                    If age < 26 Then
                        sql = "select age025 as rate  from PWB_rates_178 where  duration =" & PolTerm
                    ElseIf age > 25 And age < 31 Then
                        sql = "select age2630 as rate  from PWB_rates_178 where  duration=" & PolTerm
                    ElseIf age > 30 And age < 36 Then
                        sql = "select age3135 as rate  from PWB_rates_178 where  duration=" & PolTerm
                    ElseIf age > 35 And age < 41 Then
                        sql = "select age3640 as rate  from PWB_rates_178 where  duration =" & PolTerm
                    ElseIf age > 40 And age < 46 Then
                        sql = "select age4145 as rate  from PWB_rates_178 where  duration=" & PolTerm
                    ElseIf age > 45 And age < 51 Then
                        sql = "select age4650 as rate  from PWB_rates_178 where  duration=" & PolTerm
                    ElseIf age > 50 And age < 56 Then
                        sql = "select age5155 as rate  from PWB_rates_178 where  duration=" & PolTerm

                    End If
                End If
            Else
                ' A premium-paying term of 6 always reads the duration 6 row, whatever the policy
                ' term.
                If age < 26 Then
                    sql = "select age025 as rate  from PWB_rates_178 where  duration = 6"
                ElseIf age > 25 And age < 31 Then
                    sql = "select age2630 as rate  from PWB_rates_178 where  duration= 6"
                ElseIf age > 30 And age < 36 Then
                    sql = "select age3135 as rate  from PWB_rates_178 where  duration= 6"
                ElseIf age > 35 And age < 41 Then
                    sql = "select age3640 as rate  from PWB_rates_178 where  duration = 6"
                ElseIf age > 40 And age < 46 Then
                    sql = "select age4145 as rate  from PWB_rates_178 where  duration= 6"
                ElseIf age > 45 And age < 51 Then
                    sql = "select age4650 as rate  from PWB_rates_178 where  duration= 6"
                ElseIf age > 50 And age < 56 Then
                    sql = "select age5155 as rate  from PWB_rates_178 where  duration= 6"

                End If
            End If
        Else
            ' From age 19 up, ppt 6 reads PWBrate178, keyed by AccumulationPeriod, and any other
            ' ppt reads PWBratesNEW with premterm 100.
            If ppt <> 6 Then
                sql = "select Rate from PWBratesNEW where  age =" & age & " and term=" & PolTerm & " and premterm= 100"
            Else
                sql = "select Rate from PWBrate178 where  age =" & age & " and AccumulationPeriod=" & PolTerm & " and premterm= 6"
            End If
        End If
        Dim CN As New OleDbConnection(m.strConnXLDB)
        If CN.State = ConnectionState.Open Then
            CN.Close()
        End If
        CN.Open()
        Dim CMD As New OleDbCommand(sql, CN)
        Dim MyReader As OleDbDataReader
        MyReader = CMD.ExecuteReader()
        MyReader.Read()
        PWBRate = 0
        If MyReader.HasRows Then
            PWBRate = MyReader("rate")
        End If
        CN.Close()
        CN.Dispose()
        CN = Nothing
        CMD.Dispose()
        CMD = Nothing

    End Sub

    ''' <summary>
    ''' Maturity is SA plus bonus rate times SA times term per thousand, plus the FAB rate times SA
    ''' per thousand. For example, SA 500000, bonus 40, term 20 and no FAB give 500000 + 400000 =
    ''' 900000.
    ''' </summary>
    Private Sub CalSAfromMatVal()
        Dim Sum, SA As Double
        SA = 0
        Sum = 0
        If txtMatAmt.Text <> "" Then
            
            ' This pre-tested loop stops at the first 500000 multiple whose Sum reaches the
            ' target, so that value overshoots by up to one step.
            While Sum < Val(txtMatAmt.Text)
                SA += 500000
                txtSA.Text = SA
                Call CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
                If CBIncludeFAB.CheckState <> CheckState.Checked Then
                    txtFABrate.Text = 0
                Else
                    CalculateFABrate()
                End If
                Sum = Val(txtSA.Text) + Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text) / 1000 + Val(txtFABrate.Text) * Val(txtSA.Text) / 1000
            End While
            ' Backing off one coarse step makes the next stage search the interval just below the
            ' overshoot.
            SA -= 500000
            Sum = 0
            ' Do...Loop While runs at least once, so each finer stage always adds at least one
            ' step.
            Do
                SA += 100000
                txtSA.Text = SA
                Call CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
                If CBIncludeFAB.CheckState <> CheckState.Checked Then
                    txtFABrate.Text = 0
                Else
                    CalculateFABrate()
                End If
                Sum = Val(txtSA.Text) + Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text) / 1000 + Val(txtFABrate.Text) * Val(txtSA.Text) / 1000

            Loop While Sum < Val(txtMatAmt.Text)
            ' After backing off, the 5000 stage ends on the first 5000 step whose Sum reaches the
            ' target, so the result sits at or just above the requested amount.
            SA -= 100000
            Sum = 0
            Do
                SA += 5000
                txtSA.Text = SA
                Call CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
                If CBIncludeFAB.CheckState <> CheckState.Checked Then
                    txtFABrate.Text = 0
                Else
                    CalculateFABrate()
                End If
                Sum = Val(txtSA.Text) + Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text) / 1000 + Val(txtFABrate.Text) * Val(txtSA.Text) / 1000
            Loop While Sum < Val(txtMatAmt.Text)

            ' The field is overwritten with the achieved maturity, which can exceed what was
            ' typed.
            txtMatAmt.Text = Sum
            txtSA.Text = SA
        Else
            MsgBox("Pl. Enter Maturity Amount", MsgBoxStyle.Information, m.strCompany)
            txtMatAmt.Focus()
        End If
        ' This check runs after either branch. For plan 814, a result below 100000 clears sum
        ' assured, premium and maturity.
        If txtPlanCode.Text = "814" Then
            If Val(txtSA.Text) < 100000 Then
                txtSA.Text = "0"
                txtPrm.Text = "0"
                txtMatAmt.Text = "0"
                MsgBox("Maturity Amount Not Valid", MsgBoxStyle.Information, m.strCompany)
                txtMatAmt.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Bonus accrues over the term minus 5 years, plus a fixed 50 per thousand for 5 years, and
    ''' there is no FAB part. For example, SA 100000, bonus 45 and term 20 give 100000 + 67500 +
    ''' 25000 = 192500.
    ''' </summary>
    Private Sub CalSAfromMatVal162()
        Dim Sum, SA As Double
        SA = 0
        Sum = 0
        If txtMatAmt.Text <> "" Then

            ' The stages match CalSAfromMatVal: overshoot in 500000 steps, back off, refine by
            ' 100000, back off, then by 5000.
            While Sum < Val(txtMatAmt.Text)
                SA += 500000
                txtSA.Text = SA
                Call CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)

                Sum = Val(txtSA.Text) + Val(txtBonusRate.Text) * Val(txtSA.Text) * (Val(ComboPolTerm.Text) - 5) / 1000 + 50 * Val(txtSA.Text) * 5 / 1000
            End While
            SA -= 500000
            Sum = 0
            Do
                SA += 100000
                txtSA.Text = SA
                Call CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
                Sum = Val(txtSA.Text) + Val(txtBonusRate.Text) * Val(txtSA.Text) * (Val(ComboPolTerm.Text) - 5) / 1000 + 50 * Val(txtSA.Text) * 5 / 1000

            Loop While Sum < Val(txtMatAmt.Text)
            SA -= 100000
            Sum = 0
            Do
                SA += 5000
                txtSA.Text = SA
                Call CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
                Sum = Val(txtSA.Text) + Val(txtBonusRate.Text) * Val(txtSA.Text) * (Val(ComboPolTerm.Text) - 5) / 1000 + 50 * Val(txtSA.Text) * 5 / 1000
            Loop While Sum < Val(txtMatAmt.Text)

            ' Sum is the maturity of the last candidate, so it is not below the target entered.
            txtMatAmt.Text = Sum
            txtSA.Text = SA
        Else
            MsgBox("Pl. Enter Maturity Amount", MsgBoxStyle.Information, m.strCompany)
            txtMatAmt.Focus()
        End If

    End Sub
End Class
