' Mainpr is a Windows form, and these members recalculate a policy illustration for plans 805,
' 806, 807 and 809 from the form's inputs. For 805 and 806 the premium drives the result: the mode
' and additional-interest rate are checked, the premium is limited and rounded per mode, the
' annual premium x sets the minimum and maximum sum assured, SA is held inside them, and the
' values go into grid D1 before dototals and FindInstantMaturity805806(x) run. In those routines
' the Chk flags and two nested loops act as jumps that pick which block runs on each pass. The 807
' and 809 routines make sum assured the input and call their plan's premium, maturity and grid
' helpers in that order.
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

#Region "calall805"
    ''' <summary>
    ''' On the first pass, a blank SA leads straight to the totals, while a filled SA inside the
    ''' stored bounds causes one rerun of the inner loop. In monthly mode the outer loop runs a
    ''' second time so that the premium reaches grid column 6 before the totals are computed.
    ''' </summary>
    Private Sub calALLvalues805()
        ' Chk1 reruns the outer loop for monthly mode, Chk2 reruns the inner loop, Chk3 marks
        ' monthly mode, Chk4 records that SA fell inside the stored bounds, Chk5 holds whether the
        ' rate is numeric, and Chk6 is set True only just before an Exit Sub.
        Dim x As Double, Chk1 As Boolean, Chk2 As Boolean, Chk3 As Boolean, Chk4 As Boolean, Chk5 As Boolean, Chk6 As Boolean
        Chk1 = False : Chk2 = False : Chk3 = False : Chk4 = False : Chk5 = False : Chk6 = False
        Dim prmMode As Integer
        Do
            Do
                ' The mode check runs only on the first pass, because reruns set Chk1 or Chk2.
                If Chk1 = False And Chk2 = False Then
                    If ComboMode.Text = "" Then MsgBox("Please select mode and fill the premium amount you wish to pay", vbInformation, m.strCompany) : ComboMode.Focus() : Exit Sub
                End If
                If Chk1 = False Then
                    If Chk2 = False Then
                        ' A blank rate is written back as "0", so a blank box is treated as no
                        ' additional interest and skips the range test.
                        If txtLArate.Text = "" Then txtLArate.Text = "0"
                        If txtLArate.Text <> "0" Then
                            ' OrElse keeps CDbl from running on non-numeric text. Valid values lie
                            ' from 0 up to but not including 12, and only text that is not numeric
                            ' stops the routine here.
                            If Not IsNumeric(txtLArate.Text) OrElse Not (CDbl(txtLArate.Text) >= 0 And CDbl(txtLArate.Text) < 12) Then
                                Chk5 = IsNumeric(txtLArate.Text) : If Not Chk5 Then MsgBox("Invalid Additional Interest", vbInformation, m.strCompany) : Chk6 = True : Exit Sub
                            End If
                        End If
                    End If
                End If
                ' Because Chk6 is set True only just before Exit Sub, this guard passes every time
                ' it is reached.
                If Not (Chk1 = False And Chk2 = False And Chk5 = False And Chk6 = True) Then
                    If Chk1 = False Then
                        If Chk2 = False Then
                            Chk5 = False
                            ' The form is locked into premium-driven input, so the premium option
                            ' is the only choice left enabled and selected.
                            RadioSA.Enabled = False
                            RadioMat.Enabled = False
                            RadioPrm.Enabled = True
                            RadioPrm.Checked = True
                            ' Each line holds nested single-line Ifs, so the message and the reset
                            ' happen only when the mode letter matches and the premium is under
                            ' that mode's floor: Y 7000, H 4000, Q 2000, M 600.
                            If Mid(ComboMode.Text, 1, 1) = "Y" Then If Val(txtPrm.Text) < 7000 Then MsgBox("Minimum Premium for Y Mode needs to be Rs.7000/-", vbInformation, m.strCompany) : txtPrm.Text = "7000"
                            If Mid(ComboMode.Text, 1, 1) = "H" Then If Val(txtPrm.Text) < 4000 Then MsgBox("Minimum Premium for Hly Mode needs to be Rs.4000/-", vbInformation, m.strCompany) : txtPrm.Text = "4000"
                            If Mid(ComboMode.Text, 1, 1) = "Q" Then If Val(txtPrm.Text) < 2000 Then MsgBox("Minimum Premium for Qly Mode needs to be Rs.2000/-", vbInformation, m.strCompany) : txtPrm.Text = "2000"
                            If Mid(ComboMode.Text, 1, 1) = "M" Then If Val(txtPrm.Text) < 600 Then MsgBox("Minimum Premium for Mly Mode needs to be Rs.600/-", vbInformation, m.strCompany) : txtPrm.Text = "600"
                            'Above for Mininum Premium
                            If Mid(ComboMode.Text, 1, 1) = "Y" Then If Val(txtPrm.Text) > 14000 Then MsgBox("Maximum Premium for Y Mode needs to be Rs.14000/-", vbInformation, m.strCompany) : txtPrm.Text = "14000"
                            ' The ceilings work the same way: Y 14000, H 7000, Q 3500, M 1100.
                            If Mid(ComboMode.Text, 1, 1) = "H" Then If Val(txtPrm.Text) > 7000 Then MsgBox("Maximum Premium for Hly Mode needs to be Rs.7000/-", vbInformation, m.strCompany) : txtPrm.Text = "7000"
                            If Mid(ComboMode.Text, 1, 1) = "Q" Then If Val(txtPrm.Text) > 3500 Then MsgBox("Maximum Premium for Qly Mode needs to be Rs.3500/-", vbInformation, m.strCompany) : txtPrm.Text = "3500"
                            If Mid(ComboMode.Text, 1, 1) = "M" Then If Val(txtPrm.Text) > 1100 Then MsgBox("Maximum Premium for Mly Mode needs to be Rs.1100/-", vbInformation, m.strCompany) : txtPrm.Text = "1100"
                            ' prmMode is the number of instalments per year. An unknown mode
                            ' letter leaves it at 0, which makes x equal 0.
                            prmMode = 0
                            If Mid(ComboMode.Text, 1, 1) = "Y" Then prmMode = 1
                            If Mid(ComboMode.Text, 1, 1) = "H" Then prmMode = 2
                            If Mid(ComboMode.Text, 1, 1) = "Q" Then prmMode = 4
                            If Mid(ComboMode.Text, 1, 1) = "M" Then prmMode = 12
                            ' x is the annual premium. For example, H with 4300 gives x = 8600.
                            x = Val(txtPrm.Text) * prmMode
                            ' Everything after Then on this line is conditional, so the premium
                            ' box is rewritten only when x was not already a multiple of 1000.
                            If Mid(ComboMode.Text, 1, 1) = "Y" Then If x Mod 1000 > 0 Then x -= (x Mod 1000) : txtPrm.Text = x
                            ' Worked example: 8600 loses 600 to become 8000, and the box shows
                            ' 4000. For Q, 2600 gives 10400, which becomes 10000, so the box shows
                            ' 2500.
                            If Mid(ComboMode.Text, 1, 1) = "H" Then If x Mod 1000 > 0 Then x -= (x Mod 1000) : txtPrm.Text = Math.Round(x / 2)
                            If Mid(ComboMode.Text, 1, 1) = "Q" Then If x Mod 1000 > 0 Then x -= (x Mod 1000) : txtPrm.Text = Math.Round(x / 4)
                            ' Monthly mode rounds the instalment down to a multiple of 100 but
                            ' leaves x alone. For example, 650 becomes 600 in the box while x
                            ' stays 7800.
                            If Mid(ComboMode.Text, 1, 1) = "M" Then If (Val(txtPrm.Text) Mod 100) > 0 Then txtPrm.Text = Val(txtPrm.Text) - (Val(txtPrm.Text) Mod 100)
                            'above rounding
                            LblSubsPrm.Visible = True : txtSubsPrm.Visible = True : LblPaymentOnDeath.Visible = True : txtPaymentOnDeath.Visible = True
                            ' The spare label and text-box pairs are reused to show the
                            ' sum-assured limits.
                            LblSubsPrm.Text = "Minimum SA"
                            LblPaymentOnDeath.Text = "Maximum SA"
                            ' SA is compared with the limits already in the two boxes, which the
                            ' bound calculation below filled on an earlier run. If it lies outside
                            ' them, the routine shows a message and exits without recalculating.
                            ' If it lies inside, Chk4 is set True.
                            If Not (txtSA.Text = "") Then Chk4 = (Val(txtSA.Text) >= Val(txtSubsPrm.Text) And Val(txtSA.Text) <= Val(txtPaymentOnDeath.Text)) : If Chk4 = False Then MsgBox("Sum Assured needs to be within the minimum and maximum sum limit", vbInformation, m.strCompany) : Chk6 = True : Exit Sub
                        End If
                    End If
                    ' When Chk4 is True the first pass skips the calculation. The bottom of the
                    ' loop then sets Chk2, and the second pass comes straight here.
                    If Not (Chk1 = False And Chk2 = False And Chk4 = True) Then
                        If Not (Chk1 = False And Chk2 = False And Chk6 = True) Then
                            If Chk1 = False Then
                                ' Clearing Chk2 ends the inner loop after this pass.
                                Chk2 = False
                                ' The minimum SA is ten times the annual premium, so Y with 10000
                                ' gives a minimum of 100000.
                                txtSubsPrm.Text = x * 10
                                ' The maximum SA depends on entry age: 20 times the annual premium
                                ' under 36, 14 times from 36 to 45, and 10 times above 45. For
                                ' example, x = 10000 at age 40 gives 140000.
                                If Val(txtEntryAge.Text) < 36 Then
                                    txtPaymentOnDeath.Text = x * 20
                                ElseIf Val(txtEntryAge.Text) > 35 And Val(txtEntryAge.Text) < 46 Then
                                    txtPaymentOnDeath.Text = x * 14
                                ElseIf Val(txtEntryAge.Text) > 45 Then
                                    txtPaymentOnDeath.Text = x * 10
                                End If
                                ' A blank SA takes the minimum, and a filled SA is clamped into
                                ' the range.
                                If txtSA.Text = "" Then
                                    txtSA.Text = txtSubsPrm.Text
                                Else
                                    If Val(txtSA.Text) < Val(txtSubsPrm.Text) Then
                                        txtSA.Text = txtSubsPrm.Text
                                    ElseIf Val(txtSA.Text) > Val(txtPaymentOnDeath.Text) Then
                                        txtSA.Text = txtPaymentOnDeath.Text
                                    End If
                                End If
                                ' Row 0 column 2 receives the SA, and column 0 of rows 1 to 4 is
                                ' set to False.
                                D1.Item(2, 0).Value = txtSA.Text
                                D1.Item(0, 1).Value = False
                                D1.Item(0, 2).Value = False
                                D1.Item(0, 3).Value = False
                                D1.Item(0, 4).Value = False
                                ' The modal premium goes to column 3, 4 or 5 for Y, H or Q.
                                ' Monthly mode only sets Chk3, and its premium is written to
                                ' column 6 after the inner loop ends.
                                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                                    D1.Item(3, 0).Value = txtPrm.Text
                                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                                    D1.Item(4, 0).Value = txtPrm.Text
                                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                                    D1.Item(5, 0).Value = txtPrm.Text
                                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                                    Chk3 = True
                                Else
                                    MsgBox("Mode Wrong", vbInformation, m.strCompany) : Chk6 = True : Exit Sub
                                End If
                            End If
                            ' In monthly mode the totals are skipped on this pass and run on the
                            ' outer-loop rerun instead.
                            If Not (Chk1 = False And Chk3 = True) Then
                                If Not (Chk1 = False And Chk6 = True) Then
                                    ' Resetting Chk1 makes the outer loop stop after this pass.
                                    Chk1 = False
                                    ' The totals and maturity are computed only after the grid
                                    ' cells above are written, and the maturity is based on the
                                    ' annual premium x.
                                    dototals()
                                    FindInstantMaturity805806(x)
                                End If
                            End If
                        End If
                    End If
                End If
                ' When Chk4 is False no rerun is needed, so the routine exits. When SA passed the
                ' first-pass check, Chk4 is cleared and Chk2 triggers a single rerun.
                If Chk3 = False Then
                    If Chk4 = False Then Chk6 = False : Exit Sub
                    Chk4 = False : Chk2 = True
                End If
            Loop While Chk2 = True
            ' Only monthly mode reaches this point. It clears Chk3, writes the instalment to
            ' column 6, and sets Chk1 so that the next pass reaches the totals.
            Chk3 = False
            D1.Item(6, 0).Value = (txtPrm.Text)
            Chk1 = True
        Loop While Chk1 = True
    End Sub
#End Region

#Region "calall806"

    ''' <summary>
    ''' The flow matches plan 805, but only minimum premiums apply. Monthly premiums are rounded to
    ''' 250, and the maximum SA factors are 30, 20 and 10 across the same age bands.
    ''' </summary>
    Private Sub calALLvalues806()
        Dim x As Double, Chk1 As Boolean, Chk2 As Boolean, Chk3 As Boolean, Chk4 As Boolean, Chk5 As Boolean, Chk6 As Boolean
        Chk1 = False : Chk2 = False : Chk3 = False : Chk4 = False : Chk5 = False : Chk6 = False
        Dim prmMode As Integer
        Do
            Do
                If Chk1 = False And Chk2 = False Then
                    If ComboMode.Text = "" Then MsgBox("Please select mode and fill the premium amount you wish to pay", vbInformation, m.strCompany) : ComboMode.Focus() : Exit Sub
                End If
                If Chk1 = False Then
                    If Chk2 = False Then
                        If txtLArate.Text = "" Then txtLArate.Text = "0"
                        If txtLArate.Text <> "0" Then
                            If Not IsNumeric(txtLArate.Text) OrElse Not (CDbl(txtLArate.Text) >= 0 And CDbl(txtLArate.Text) < 12) Then
                                Chk5 = IsNumeric(txtLArate.Text) : If Not Chk5 Then MsgBox("Invalid Additional Interest", vbInformation, m.strCompany) : Chk6 = True : Exit Sub
                            End If
                        End If
                    End If
                End If
                If Not (Chk1 = False And Chk2 = False And Chk5 = False And Chk6 = True) Then
                    If Chk1 = False Then
                        If Chk2 = False Then
                            Chk5 = False
                            RadioSA.Enabled = False
                            RadioMat.Enabled = False
                            RadioPrm.Enabled = True
                            RadioPrm.Checked = True
                            ' The floors are Y 15000, H 8000, Q 4000 and M 1250, and there is no
                            ' ceiling check.
                            If Mid(ComboMode.Text, 1, 1) = "Y" Then If Val(txtPrm.Text) < 15000 Then MsgBox("Minimum Premium for Y Mode needs to be Rs.15000/-", vbInformation, m.strCompany) : txtPrm.Text = "15000"
                            If Mid(ComboMode.Text, 1, 1) = "H" Then If Val(txtPrm.Text) < 8000 Then MsgBox("Minimum Premium for Hly Mode needs to be Rs.8000/-", vbInformation, m.strCompany) : txtPrm.Text = "8000"
                            If Mid(ComboMode.Text, 1, 1) = "Q" Then If Val(txtPrm.Text) < 4000 Then MsgBox("Minimum Premium for Qly Mode needs to be Rs.4000/-", vbInformation, m.strCompany) : txtPrm.Text = "4000"
                            If Mid(ComboMode.Text, 1, 1) = "M" Then If Val(txtPrm.Text) < 1250 Then MsgBox("Minimum Premium for Mly Mode needs to be Rs.1250/-", vbInformation, m.strCompany) : txtPrm.Text = "1250"
                            prmMode = 0
                            If Mid(ComboMode.Text, 1, 1) = "Y" Then prmMode = 1
                            If Mid(ComboMode.Text, 1, 1) = "H" Then prmMode = 2
                            If Mid(ComboMode.Text, 1, 1) = "Q" Then prmMode = 4
                            If Mid(ComboMode.Text, 1, 1) = "M" Then prmMode = 12
                            x = Val(txtPrm.Text) * prmMode
                            If Mid(ComboMode.Text, 1, 1) = "Y" Then If x Mod 1000 > 0 Then x -= (x Mod 1000) : txtPrm.Text = x
                            If Mid(ComboMode.Text, 1, 1) = "H" Then If x Mod 1000 > 0 Then x -= (x Mod 1000) : txtPrm.Text = Math.Round(x / 2)
                            If Mid(ComboMode.Text, 1, 1) = "Q" Then If x Mod 1000 > 0 Then x -= (x Mod 1000) : txtPrm.Text = Math.Round(x / 4)
                            ' For example, a monthly 1300 becomes 1250 in the box, while x stays
                            ' 15600.
                            If Mid(ComboMode.Text, 1, 1) = "M" Then If (Val(txtPrm.Text) Mod 250) > 0 Then txtPrm.Text = Val(txtPrm.Text) - (Val(txtPrm.Text) Mod 250)
                            LblSubsPrm.Visible = True : txtSubsPrm.Visible = True : LblPaymentOnDeath.Visible = True : txtPaymentOnDeath.Visible = True
                            LblSubsPrm.Text = "Minimum SA"
                            LblPaymentOnDeath.Text = "Maximum SA"
                            If Not (txtSA.Text = "") Then Chk4 = (Val(txtSA.Text) >= Val(txtSubsPrm.Text) And Val(txtSA.Text) <= Val(txtPaymentOnDeath.Text)) : If Chk4 = False Then MsgBox("Sum Assured needs to be within the minimum and maximum sum limit", vbInformation, m.strCompany) : Chk6 = True : Exit Sub
                        End If
                    End If
                    If Not (Chk1 = False And Chk2 = False And Chk4 = True) Then
                        If Not (Chk1 = False And Chk2 = False And Chk6 = True) Then
                            If Chk1 = False Then
                                Chk2 = False
                                txtSubsPrm.Text = x * 10
                                If Val(txtEntryAge.Text) < 36 Then
                                    ' For example, x = 15000 at age 30 gives a maximum SA of
                                    ' 450000 against a minimum of 150000.
                                    txtPaymentOnDeath.Text = x * 30
                                ElseIf Val(txtEntryAge.Text) > 35 And Val(txtEntryAge.Text) < 46 Then
                                    txtPaymentOnDeath.Text = x * 20
                                ElseIf Val(txtEntryAge.Text) > 45 Then
                                    txtPaymentOnDeath.Text = x * 10
                                End If
                                If txtSA.Text = "" Then
                                    txtSA.Text = txtSubsPrm.Text
                                Else
                                    If Val(txtSA.Text) < Val(txtSubsPrm.Text) Then
                                        txtSA.Text = txtSubsPrm.Text
                                    ElseIf Val(txtSA.Text) > Val(txtPaymentOnDeath.Text) Then
                                        txtSA.Text = txtPaymentOnDeath.Text
                                    End If
                                End If
                                D1.Item(2, 0).Value = txtSA.Text
                                D1.Item(0, 1).Value = False
                                D1.Item(0, 2).Value = False
                                D1.Item(0, 3).Value = False
                                D1.Item(0, 4).Value = False
                                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                                    D1.Item(3, 0).Value = txtPrm.Text
                                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                                    D1.Item(4, 0).Value = txtPrm.Text
                                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                                    D1.Item(5, 0).Value = txtPrm.Text
                                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                                    Chk3 = True
                                Else
                                    MsgBox("Mode Wrong", vbInformation, m.strCompany) : Chk6 = True : Exit Sub
                                End If
                            End If
                            ' As in plan 805, a monthly pass defers the totals to the outer-loop
                            ' rerun.
                            If Not (Chk1 = False And Chk3 = True) Then
                                If Not (Chk1 = False And Chk6 = True) Then
                                    Chk1 = False
                                    dototals()
                                    FindInstantMaturity805806(x)
                                End If
                            End If
                        End If
                    End If
                End If
                If Chk3 = False Then
                    If Chk4 = False Then Chk6 = False : Exit Sub
                    Chk4 = False : Chk2 = True
                End If
            Loop While Chk2 = True
            Chk3 = False
            ' The rounded monthly instalment is written to column 6 before the rerun computes the
            ' totals.
            D1.Item(6, 0).Value = (txtPrm.Text)
            Chk1 = True
        Loop While Chk1 = True
    End Sub
#End Region

#Region "cal807"
    ''' <summary>
    ''' Any non-blank rate text is accepted here. The order of premium, then maturity, then grid
    ''' matters, since each step presumably uses the previous result. Service tax and the set option
    ''' are enabled only after a successful run.
    ''' </summary>
    Private Sub CalAllValues807()
        If txtLArate.Text <> "" Then
            RadioSA.Checked = True
            RadioPrm.Enabled = False
            RadioMat.Enabled = False
            Calprm807()
            calMaturityAmount807()
            FillGrid807()
            SerTax.Enabled = True : ComboSetOption.Enabled = True : SerTax.Checked = True
        Else
            MsgBox("Loyalty Addition Rate Blank", vbInformation, m.strCompany)
        End If
    End Sub
#End Region

#Region "cal809"
    ''' <summary>
    ''' Unlike plan 807, this routine does not check the rate and does not touch the service-tax
    ''' controls.
    ''' </summary>
    Private Sub CalAllValues809()
        RadioSA.Checked = True
        RadioPrm.Enabled = False
        RadioMat.Enabled = False
        Calprm809()
        calMaturityAmount809()
        fillgrid809()
    End Sub
#End Region

End Class
