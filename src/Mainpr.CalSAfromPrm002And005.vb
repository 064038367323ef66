' Works back from a premium typed on the form to a sum assured for plans 2 and 5. Each method
' reads the plan, age and mode from the form's controls and looks up a per-thousand rate in the
' TPrates table into TPrate. It then searches upward for a sum assured whose rounded instalment
' premium first reaches the entered premium. The search runs in four phases with steps of
' 1,000,000, 500,000, 100,000 and 5,000, each starting one step below where the previous phase
' reached the target. Both methods write the found sum and its computed premium back into txtSA
' and txtPrm, then call a maturity routine. The plan 5 variant also filters the rate by premium
' paying term and calls CalMaturityAmount instead of CalMaturityAmount002.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms.ToolBarButtonStyle
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Perfect_Agent_Plus.forms

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plan 2 variant. It reads txtPrm as the target premium and ends by overwriting it with the
    ''' premium the found sum actually costs, which the final loop guarantees is at or above the
    ''' target.
    ''' </summary>
    Private Sub CalSAfromPrm002()
        Dim PlanC As String
        Dim PTerm, PPT As Integer
        Dim Mode As String
        Dim NBD As Integer
        Dim SA As Double
        Dim Prm As Double
        Dim Prm2 As Double

        PlanC = txtPlanCode.Text
        ' The combo text is converted to Integer implicitly, so non-numeric text raises a
        ' conversion error here, before any lookup.
        PTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        Mode = ComboMode.Text
        ' fill the data.
        NBD = 0
        SA = 0
        Prm = Val(txtPrm.Text)
        Prm2 = 0
        ' Only plan code "2" starts the sum at 45,000 and takes the age from txtNBD. For any other
        ' code SA starts at 0 and the rate is looked up with age 0.
        If PlanC = "2" Then
            SA = 45000
            NBD = Val(txtNBD.Text)
        End If


        Dim QS As String
        ' PlanC passes through Val and NBD is an Integer, so both enter the SQL text as plain
        ' numbers, e.g. planno=2 and age=35.
        QS = "select rate from TPrates where planno=" & Val(PlanC) & " and age=" & NBD
        Dim con As OleDbConnection
        Dim cmd As OleDbCommand
        Dim Reader As OleDbDataReader
        ' A connection created on the previous line is always closed, so this check always leads
        ' to Open.
        con = New OleDbConnection(m.strConnXLDB)
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        cmd = New OleDbCommand(QS, con)
        Reader = cmd.ExecuteReader
        ' Only the first matching row is read. When no row matches, TPrate keeps the 0 set below.
        Reader.Read()
        ' TPrate is not declared in this method, so the rate set here outlives the call.
        TPrate = 0
        If Reader.HasRows = True Then
            TPrate = Reader.Item("rate")
        End If
        con.Close()
        con.Dispose()
        con = Nothing
        cmd.Dispose()
        cmd = Nothing
        ' calculate premium amount 
        While Prm2 < Prm
            SA = SA + 1000000

            Dim Mfactor As Integer = 0
            ' Mfactor splits the annual premium into instalments by the first letter of the mode
            ' text: 1 for Y or S, 2 for H, 4 for Q, 12 for M.
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mfactor = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Mfactor = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Mfactor = 12
            End If

            Dim Mode_Rebate As Double = 0
            Dim SA_Rebate As Double = 0
            Dim Tot_Rebate As Double
            ' Mode_Rebate is a percentage taken off the table rate: 3 for Y and 1.5 for H. Text
            ' starting "Mon" gets -5, which raises the rate by 5%. S, Q and other M texts get 0.
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mode_Rebate = 3
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mode_Rebate = 1.5
            Else
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Mode_Rebate = -5
                Else
                    Mode_Rebate = 0
                End If
            End If

            ' SA_Rebate is subtracted straight from the per-thousand rate: 0 below 55,000, 1 from
            ' 55,000 to 100,000, and 2 above. With the 45,000 start, only the 5,000-step phase can
            ' reach sums of 100,000 or less, so the lower tiers matter only for small targets.
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    SA_Rebate = 1
                Else
                    SA_Rebate = 2
                End If
            Else
                SA_Rebate = 0
            End If

            ' Modes starting with S get no sum-assured rebate, whatever the size of the sum.
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                SA_Rebate = 0
            End If
            ' The instalment is (rate less mode percentage less SA rebate) × SA/1000 ÷ Mfactor.
            ' Math.Round then sends exact halves to the even whole number, so 48,592.5 becomes
            ' 48,592.
            Tot_Rebate = TPrate - TPrate * Mode_Rebate / 100 - SA_Rebate
            Prm2 = Tot_Rebate * SA / 1000
            Prm2 = (Prm2) / Mfactor
            Prm2 = Math.Round(Prm2)
        End While

        ' Step back to the last sum below the target, then refine in 500,000 steps. Do...Loop
        ' Until always runs its body at least once. Worked case: 2,545,000 already gives 118,342,
        ' so SA returns to 2,045,000.
        SA = SA - 1000000
        Prm2 = 0
        Do
            SA = SA + 500000

            Dim Mfactor As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mfactor = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Mfactor = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Mfactor = 12
            End If

            Dim Mode_Rebate As Double = 0
            Dim SA_Rebate As Double = 0
            Dim Tot_Rebate As Double
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mode_Rebate = 3
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mode_Rebate = 1.5
            Else
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Mode_Rebate = -5
                Else
                    Mode_Rebate = 0
                End If
            End If

            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    SA_Rebate = 1
                Else
                    SA_Rebate = 2
                End If
            Else
                SA_Rebate = 0
            End If

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                SA_Rebate = 0
            End If
            Tot_Rebate = TPrate - TPrate * Mode_Rebate / 100 - SA_Rebate
            Prm2 = Tot_Rebate * SA / 1000
            Prm2 = (Prm2) / Mfactor
            Prm2 = Math.Round(Prm2)
        Loop Until Prm2 >= Prm
        ' Third phase, in 100,000 steps. Worked case: 2,145,000 gives 99,742, below the target,
        ' and 2,245,000 gives 104,392, so SA drops back to 2,145,000.
        SA = SA - 500000
        Prm2 = 0
        Do
            SA = SA + 100000

            Dim Mfactor As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mfactor = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Mfactor = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Mfactor = 12
            End If

            Dim Mode_Rebate As Double = 0
            Dim SA_Rebate As Double = 0
            Dim Tot_Rebate As Double
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mode_Rebate = 3
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mode_Rebate = 1.5
            Else
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Mode_Rebate = -5
                Else
                    Mode_Rebate = 0
                End If
            End If

            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    SA_Rebate = 1
                Else
                    SA_Rebate = 2
                End If
            Else
                SA_Rebate = 0
            End If

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                SA_Rebate = 0
            End If
            Tot_Rebate = TPrate - TPrate * Mode_Rebate / 100 - SA_Rebate
            Prm2 = Tot_Rebate * SA / 1000
            Prm2 = (Prm2) / Mfactor
            Prm2 = Math.Round(Prm2)
        Loop Until Prm2 >= Prm
        ' Final phase, in 5,000 steps, with no step back afterwards. Worked case: 2,150,000 gives
        ' 99,975 and 2,155,000 gives 100,207.5, rounded to 100,208, so SA 2,155,000 and premium
        ' 100,208 are shown.
        SA = SA - 100000
        Prm2 = 0
        Do
            SA = SA + 5000

            Dim Mfactor As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mfactor = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Mfactor = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Mfactor = 12
            End If

            Dim Mode_Rebate As Double = 0
            Dim SA_Rebate As Double = 0
            Dim Tot_Rebate As Double
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mode_Rebate = 3
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mode_Rebate = 1.5
            Else
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Mode_Rebate = -5
                Else
                    Mode_Rebate = 0
                End If
            End If

            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    SA_Rebate = 1
                Else
                    SA_Rebate = 2
                End If
            Else
                SA_Rebate = 0
            End If

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                SA_Rebate = 0
            End If
            Tot_Rebate = TPrate - TPrate * Mode_Rebate / 100 - SA_Rebate
            Prm2 = Tot_Rebate * SA / 1000
            Prm2 = (Prm2) / Mfactor
            Prm2 = Math.Round(Prm2)
        Loop Until Prm2 >= Prm

        ' Both boxes hold the new values before CalMaturityAmount002 is called.
        txtSA.Text = SA
        txtPrm.Text = Prm2
        CalMaturityAmount002()

    End Sub
   
    ''' <summary>
    ''' Plan 5 counterpart of CalSAfromPrm002, with the same search and rebate rules. The rate
    ''' lookup is narrowed by premium paying term, and CalMaturityAmount is called at the end.
    ''' </summary>
    Private Sub CalSAfromPrm005()
        Dim PlanC As String
        Dim PTerm, PPT As Integer
        Dim Mode As String
        Dim NBD As Integer
        Dim SA As Double
        Dim Prm As Double
        Dim Prm2 As Double

        PlanC = txtPlanCode.Text
        PTerm = ComboPolTerm.Text
        ' PPT is used in the query below. A non-numeric combo entry fails this implicit Integer
        ' conversion before the lookup runs.
        PPT = ComboPPT.Text
        Mode = ComboMode.Text
        ' fill the data.
        NBD = 0
        SA = 0
        Prm = Val(txtPrm.Text)
        Prm2 = 0
        ' Only plan code "5" gets the 45,000 start and the age from txtNBD. Other codes search
        ' from 0 with age 0.
        If PlanC = "5" Then
            SA = 45000
            NBD = Val(txtNBD.Text)
        End If


        Dim QS As String
        ' The premterm filter makes the rate depend on plan, age and premium paying term, e.g.
        ' planno=5, age=40, premterm=15.
        QS = "select rate from TPrates where planno=" & Val(PlanC) & " and age=" & NBD & " and premterm=" & PPT
        Dim con As OleDbConnection
        Dim cmd As OleDbCommand
        Dim Reader As OleDbDataReader
        con = New OleDbConnection(m.strConnXLDB)
        ' The connection was just created, so this branch does not run and the Open below always
        ' does.
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.Open()
        cmd = New OleDbCommand(QS, con)
        Reader = cmd.ExecuteReader
        ' First matching row only. No match leaves TPrate at 0, which makes every computed premium
        ' 0.
        Reader.Read()
        TPrate = 0
        If Reader.HasRows = True Then
            TPrate = Reader.Item("rate")
        End If

        con.Close()
        con.Dispose()
        con = Nothing
        cmd.Dispose()
        cmd = Nothing
        ' calculate premium amount
        While Prm2 < Prm
            SA = SA + 1000000

            Dim Mfactor As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mfactor = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Mfactor = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Mfactor = 12
            End If

            Dim Mode_Rebate As Double = 0
            Dim SA_Rebate As Double = 0
            Dim Tot_Rebate As Double
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mode_Rebate = 3
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mode_Rebate = 1.5
            Else
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Mode_Rebate = -5
                Else
                    Mode_Rebate = 0
                End If
            End If

            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    SA_Rebate = 1
                Else
                    SA_Rebate = 2
                End If
            Else
                SA_Rebate = 0
            End If

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                SA_Rebate = 0
            End If
            Tot_Rebate = TPrate - TPrate * Mode_Rebate / 100 - SA_Rebate
            Prm2 = Tot_Rebate * SA / 1000
            Prm2 = Prm2 / Mfactor
            Prm2 = Math.Round(Prm2)
        End While

        ' Back one coarse step, then 500,000, 100,000 and 5,000 steps in turn. Each phase starts
        ' from the last sum whose premium stayed below the target.
        SA = SA - 1000000
        Prm2 = 0
        Do
            SA = SA + 500000

            Dim Mfactor As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mfactor = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Mfactor = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Mfactor = 12
            End If

            Dim Mode_Rebate As Double = 0
            Dim SA_Rebate As Double = 0
            Dim Tot_Rebate As Double
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mode_Rebate = 3
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mode_Rebate = 1.5
            Else
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Mode_Rebate = -5
                Else
                    Mode_Rebate = 0
                End If
            End If

            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    SA_Rebate = 1
                Else
                    SA_Rebate = 2
                End If
            Else
                SA_Rebate = 0
            End If

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                SA_Rebate = 0
            End If
            Tot_Rebate = TPrate - TPrate * Mode_Rebate / 100 - SA_Rebate
            Prm2 = Tot_Rebate * SA / 1000
            Prm2 = Prm2 / Mfactor
            Prm2 = Math.Round(Prm2)
        Loop Until Prm2 >= Prm
        SA = SA - 500000
        Prm2 = 0
        Do
            SA = SA + 100000

            Dim Mfactor As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mfactor = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Mfactor = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Mfactor = 12
            End If

            Dim Mode_Rebate As Double = 0
            Dim SA_Rebate As Double = 0
            Dim Tot_Rebate As Double
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mode_Rebate = 3
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mode_Rebate = 1.5
            Else
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Mode_Rebate = -5
                Else
                    Mode_Rebate = 0
                End If
            End If

            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    SA_Rebate = 1
                Else
                    SA_Rebate = 2
                End If
            Else
                SA_Rebate = 0
            End If

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                SA_Rebate = 0
            End If
            Tot_Rebate = TPrate - TPrate * Mode_Rebate / 100 - SA_Rebate
            Prm2 = Tot_Rebate * SA / 1000
            Prm2 = Prm2 / Mfactor
            Prm2 = Math.Round(Prm2)
        Loop Until Prm2 >= Prm
        ' Last step back before the 5,000 phase. That phase fixes the final SA on a 5,000 grid
        ' above the starting sum.
        SA = SA - 100000
        Prm2 = 0
        Do
            SA = SA + 5000

            Dim Mfactor As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Mfactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mfactor = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Mfactor = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Mfactor = 12
            End If

            Dim Mode_Rebate As Double = 0
            Dim SA_Rebate As Double = 0
            Dim Tot_Rebate As Double
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Mode_Rebate = 3
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Mode_Rebate = 1.5
            Else
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Mode_Rebate = -5
                Else
                    Mode_Rebate = 0
                End If
            End If

            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then
                    SA_Rebate = 1
                Else
                    SA_Rebate = 2
                End If
            Else
                SA_Rebate = 0
            End If

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                SA_Rebate = 0
            End If
            Tot_Rebate = TPrate - TPrate * Mode_Rebate / 100 - SA_Rebate
            Prm2 = Tot_Rebate * SA / 1000
            Prm2 = Prm2 / Mfactor
            Prm2 = Math.Round(Prm2)
        Loop Until Prm2 >= Prm

        ' Writes the found sum and its actual premium back to the form, then calls
        ' CalMaturityAmount rather than the 002 routine.
        txtSA.Text = SA
        txtPrm.Text = Prm2
        CalMaturityAmount()
    End Sub

End Class
