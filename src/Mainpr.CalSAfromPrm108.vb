' Finds the sum assured that yields the premium typed into txtPrm, for the plan, term, premium
' term, mode and age chosen on the form. It looks up a single rate from TPrates, then searches
' upward from a starting sum assured in steps of 1,000,000, 500,000, 100,000 and finally 5,000.
' Each pass backs off one step before the next, finer pass begins. The modal premium is recomputed
' at each step until it reaches the target. The found sum assured and its premium are written back
' to the form, and CalMaturityAmount is called.
Imports System.Data.OleDb
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    Private Sub CalSAfromPrm108()
        Dim strPlan As String = txtPlanCode.Text
        ' The combo texts are converted to Integer here, so the term and premium-term boxes must
        ' hold whole numbers.
        Dim strPolTerm As Integer = ComboPolTerm.Text
        Dim strPremTerm As Integer = ComboPPT.Text
        Dim mode As String = ComboMode.Text
        Dim age As Integer = 0

        Dim SAint As Double = 0
        ' Val gives 0 when the premium box is not numeric.
        Dim Prmint As Double = Val(txtPrm.Text)
        Dim prm_round As Double
        Dim SA_round As Double = 0
        Dim tot_yrs As Integer
        Dim mode_sb As Integer
        Dim Singlepremint As Double
        Dim RAV As Double
        Dim strQuery As String
        ' Only plan 108 gets a 45000 starting sum assured and an age from txtNBD; for other plans
        ' both stay 0, so the rate is looked up at age 0.
        If strPlan = "108" Then

            SAint = 45000
            age = Val(txtNBD.Text)

        End If
        strQuery = "select rate from TPrates where planno=" & Val(strPlan) & "and term =" & strPolTerm & " and premterm =" & strPremTerm & " and age=" & age
        Dim scon As New OleDbConnection(m.strConnXLDB)
        If scon.State = ConnectionState.Closed Then scon.Open()
        Dim Scmd As New OleDbCommand(strQuery, scon)
        Dim sdr1 As OleDbDataReader
        sdr1 = Scmd.ExecuteReader()
        ' Only the first returned row is used; TPrate stays 0 when the query finds nothing.
        sdr1.Read()
        TPrate = 0
        If sdr1.HasRows Then
            TPrate = sdr1!rate
        End If
        scon.Close()
        scon.Dispose()
        scon = Nothing
        Scmd.Dispose()
        Scmd = Nothing

        ' The coarse pass runs while the rounded premium is below the target; prm_round starts at
        ' 0, so it runs at least once for any positive target.
        Do While prm_round < Prmint
            SAint = SAint + 1000000
            ' Instalments per year by the first letter of the mode: Y and S give 1, H gives 2, Q
            ' gives 4, M gives 12.
            mode_sb = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                mode_sb = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                mode_sb = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                mode_sb = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                mode_sb = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                mode_sb = 12
            End If

            Singlepremint = 0
            ' For plan 108 the rate is cut by 3% for Y and 1.5% for H; a mode starting "Mon" gives
            ' -5, which adds 5% to the rate.
            If strPlan = "108" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    Singlepremint = 3
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    Singlepremint = 1.5
                ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Singlepremint = -5
                Else
                    Singlepremint = 0
                End If

            End If

            RAV = 0
            ' The deduction per thousand is 0 below 55000, 1 from 55000 to 100000, and 2 above
            ' that; a mode starting with S always gets 0.
            If SAint >= 55000 Then
                If SAint >= 55000 And SAint <= 100000 Then
                    RAV = 1
                Else
                    RAV = 2
                End If
            Else
                RAV = 0
            End If

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                RAV = 0
            End If


            ' Premium per instalment is the adjusted rate per thousand times SA/1000, split by
            ' instalments. With rate 50, mode Y and SA 1,045,000, this gives (50 - 1.5 - 2) * 1045
            ' = 48592.5, and Math.Round gives 48592 by rounding half to even.
            prm_round = (TPrate - TPrate * Singlepremint / 100 - RAV) * SAint / 1000
            prm_round = Math.Round(prm_round / mode_sb)

        Loop

        ' Stepping back one coarse step leaves the last sum assured whose premium was still below
        ' the target, so the 500,000 pass starts from there.
        SAint = SAint - 1000000
        prm_round = 0

        ' This and the later passes test at the bottom, so each adds its step at least once before
        ' checking.
        Do
            SAint = SAint + 500000
            mode_sb = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                mode_sb = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                mode_sb = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                mode_sb = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                mode_sb = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                mode_sb = 12
            End If

            Singlepremint = 0
            If strPlan = "108" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    Singlepremint = 3
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    Singlepremint = 1.5
                ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Singlepremint = -5
                Else
                    Singlepremint = 0
                End If

            End If

            RAV = 0
            If SAint >= 55000 Then
                If SAint >= 55000 And SAint <= 100000 Then
                    RAV = 1
                Else
                    RAV = 2
                End If
            Else
                RAV = 0
            End If

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                RAV = 0
            End If


            prm_round = (TPrate - TPrate * Singlepremint / 100 - RAV) * SAint / 1000
            prm_round = Math.Round(prm_round / mode_sb)
        Loop While prm_round < Prmint

        ' Backs off one 500,000 step again so the 100,000 pass refines from below the target.
        SAint = SAint - 500000
        prm_round = 0

        Do
            SAint = SAint + 100000
            mode_sb = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                mode_sb = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                mode_sb = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                mode_sb = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                mode_sb = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                mode_sb = 12
            End If

            Singlepremint = 0
            If strPlan = "108" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    Singlepremint = 3
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    Singlepremint = 1.5
                ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Singlepremint = -5
                Else
                    Singlepremint = 0
                End If

            End If

            RAV = 0
            If SAint >= 55000 Then
                If SAint >= 55000 And SAint <= 100000 Then
                    RAV = 1
                Else
                    RAV = 2
                End If
            Else
                RAV = 0
            End If

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                RAV = 0
            End If


            prm_round = (TPrate - TPrate * Singlepremint / 100 - RAV) * SAint / 1000
            prm_round = Math.Round(prm_round / mode_sb)
        Loop While prm_round < Prmint
        ' Backs off one 100,000 step so the 5,000 pass can settle the final value.
        SAint = SAint - 100000
        prm_round = 0

        Do
            SAint = SAint + 5000
            mode_sb = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                mode_sb = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                mode_sb = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                mode_sb = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                mode_sb = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                mode_sb = 12
            End If

            Singlepremint = 0
            If strPlan = "108" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    Singlepremint = 3
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    Singlepremint = 1.5
                ElseIf Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    Singlepremint = -5
                Else
                    Singlepremint = 0
                End If

            End If

            RAV = 0
            If SAint >= 55000 Then
                If SAint >= 55000 And SAint <= 100000 Then
                    RAV = 1
                Else
                    RAV = 2
                End If
            Else
                RAV = 0
            End If

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                RAV = 0
            End If


            prm_round = (TPrate - TPrate * Singlepremint / 100 - RAV) * SAint / 1000
            prm_round = Math.Round(prm_round / mode_sb)
        Loop While prm_round < Prmint
        ' The result is the first sum assured on the 5,000 grid whose rounded premium reaches the
        ' target. The premium shown is the computed one, so it can be higher than the amount
        ' entered.
        txtSA.Text = SAint
        txtPrm.Text = prm_round

        ' Runs only after the new sum assured and premium are in their text boxes.
        CalMaturityAmount()

        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        LblSubsPrm.ForeColor = Color.White
        LblSubsPrm.Text = "+ Survival Benefits"
        ' The subsidiary box shows the found sum assured rounded to a whole number.
        txtSubsPrm.Text = Math.Round(Val(txtSA.Text))

    End Sub

End Class
