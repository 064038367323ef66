' Computes the installment premium for several plan codes on a Windows Forms screen, reading sum
' assured, term, premium-paying term and mode from form controls and writing the rounded premium
' to txtPrm. Each Calprm routine first clamps or rounds the sum assured and fills the shared
' TPrate field from a rate lookup. It then derives a mode divisor, a mode rebate percentage
' (tempsb) and a large-sum rebate per thousand (tempsc), and applies (TPrate − TPrate·tempsb/100 −
' tempsc)·SA/1000, divided by the mode. The calAllValues routines use the checked radio button to
' decide whether the sum assured is first derived from a premium or maturity figure, then compute
' the premium and refresh the grid.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Printing
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    Private Sub Calprm815()
        Dim tempdouble As Double = 0
        Dim extraPts As Boolean = False
        Dim dblsaamt As Double
        Dim intmode As Integer
        Dim tempsb As Double
        Dim tempsc As Double
        ' A blank existing amount is treated as zero so the numeric checks below pass.
        If txtSubsPrm.Text = "" Then txtSubsPrm.Text = 0
        If IsNumeric(txtSubsPrm.Text) Then

            ' Rounds the existing amount down to a multiple of 1000, e.g. 123456 becomes 123000.
            If Val(txtSubsPrm.Text) Mod 1000 > 0 Then txtSubsPrm.Text = Val(txtSubsPrm.Text) - Val(txtSubsPrm.Text) Mod 1000
            ' Keeps a non-zero existing amount within 100000–500000, e.g. 50000 becomes 100000,
            ' while zero stays zero.
            If Val(txtSubsPrm.Text) > 500000 Then
                txtSubsPrm.Text = "500000"
            ElseIf Val(txtSubsPrm.Text) > 0 And Val(txtSubsPrm.Text) < 100000 Then
                txtSubsPrm.Text = "100000"
            End If
            Dim txtplancode1 As String = txtPlanCode.Text
            ' ComboPolTerm and ComboPPT must hold whole numbers, because the implicit conversion
            ' to Integer raises an exception otherwise.
            Dim intPolterm1 As Integer = ComboPolTerm.Text
            Dim intPpt1 As Integer = ComboPPT.Text
            Dim stmode As String = ComboMode.Text
            Dim intLBD As Integer = 0
            dblsaamt = Val(txtSA.Text)
            Dim tpRateLocal As Double = 0
            If txtplancode1 = "815" Then intLBD = Val(txtNBD.Text)
            ' The formulas below read the shared TPrate field after this call, so it has to run
            ' before them.
            FindTP_rate(txtplancode1, intPolterm1, intPpt1, intLBD)
            intmode = 0
            ' Mode divisor: yearly and single give 1, half-yearly 2, quarterly 4 and monthly 12.
            ' Any other first letter leaves intmode at 0.
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                intmode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                intmode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                intmode = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                intmode = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                intmode = 12
            End If

            tempsb = 0
            ' The mode rebate is a percentage of the rate and applies only to plan 815: yearly 2,
            ' half-yearly 1, a mode starting with "Mon" −5 (a 5% loading), anything else 0.
            If txtplancode1 = "815" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    tempsb = 2
                ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                    If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                        tempsb = -5
                    Else
                        tempsb = 0
                    End If
                Else
                    tempsb = 1
                End If
            End If

            ' Large-sum rebate per thousand, based on the sum assured in txtSA: single mode 0, up
            ' to 195000 0, 200000–495000 1.5, 500000–995000 2.5, and 1000000 or more 3. An amount
            ' between bands, such as 197000, matches no branch and keeps 0.
            tempsc = 0
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                tempsc = Val(0)
            ElseIf dblsaamt <= Val(195000) Then
                tempsc = 0
            ElseIf dblsaamt >= Val(200000) And dblsaamt <= Val(495000) Then
                tempsc = 1.5
            ElseIf dblsaamt >= Val(500000) And dblsaamt <= Val(995000) Then
                tempsc = 2.5
            ElseIf dblsaamt >= Val(1000000) Then
                tempsc = 3
            End If
            ' Adds m.Plan149ACCsa to the existing amount and caps the total at 500000. extraPts
            ' becomes True only when the total is exactly zero.
            txtSubsPrm.Text = m.Plan149ACCsa + Val(txtSubsPrm.Text)

            If Val(txtSubsPrm.Text) < Val(500000) Then
                extraPts = Val(txtSubsPrm.Text) = 0
            Else
                txtSubsPrm.Text = "500000"
            End If

            If extraPts = False Then
                Dim tempsubsamt As Double = Val(txtSubsPrm.Text)
                ' Extra rebate per thousand by term: under 10 gives 2.25, 10–14 gives 1.5, 15–19
                ' gives 1.25, 20–24 gives 1.15. The last branch is reached only for 25 or more,
                ' because earlier branches already cover 15–24.
                If Val(ComboPolTerm.Text) < 10 Then
                    tempdouble = 2.25
                ElseIf Val(ComboPolTerm.Text) > 9 And Val(ComboPolTerm.Text) < 15 Then
                    tempdouble = 1.5
                ElseIf Val(ComboPolTerm.Text) > 14 And Val(ComboPolTerm.Text) < 20 Then
                    tempdouble = 1.25
                ElseIf Val(ComboPolTerm.Text) > 19 And Val(ComboPolTerm.Text) < 25 Then
                    tempdouble = 1.15
                ElseIf Val(ComboPolTerm.Text) > 14 Then
                    tempdouble = 1
                End If


                ' Only the part of the new sum assured above the 500000 total earns the term
                ' rebate. For example, with an existing 300000 and a new SA of 400000, the first
                ' 200000 is priced at the base rate and the other 200000 has tempdouble deducted.
                If tempsubsamt < 500000 Then
                    Dim subtoreach As Double = 500000 - tempsubsamt
                    Dim tempsubs1 As Double = 0
                    Dim tempsubs2 As Double = 0
                    Dim tempsa As Double = 0
                    If dblsaamt > subtoreach Then
                        tempsubs1 = subtoreach
                        tempsubs2 = dblsaamt - tempsubs1
                        tempsa = (TPrate - ((TPrate * tempsb) / 100) - tempsc) * tempsubs1 / 1000
                        tempsa = tempsa + (TPrate - ((TPrate * tempsb) / 100) - tempsc - tempdouble) * tempsubs2 / 1000
                        txtPrm.Text = Math.Round(tempsa / intmode)
                    Else
                        tempsa = (TPrate - ((TPrate * tempsb) / 100) - tempsc) * dblsaamt / 1000
                        tempsa = tempsa / intmode
                        txtPrm.Text = Math.Round(tempsa)
                    End If
                Else
                    ' The existing total already reaches 500000, so the whole sum assured gets the
                    ' term rebate.
                    Dim tempsa As Double
                    tempsa = (TPrate - ((TPrate * tempsb) / 100) - tempsc - tempdouble) * dblsaamt / 1000
                    tempsa = tempsa / intmode
                    txtPrm.Text = Math.Round(tempsa)
                End If
            End If
        Else
            ' Reached when the existing amount is not numeric. No premium is written in that case.
            MsgBox("Existing Sum Assured in Jeevan Anand not valid.", MsgBoxStyle.Information, m.strCompany)
        End If
        ' Runs only when the existing total is zero. The body resets extraPts first, so it
        ' executes exactly once and reuses tempsb, tempsc and intmode from above.
        Do Until extraPts = False
            extraPts = False
            If Val(txtSA.Text) <= 500000 Then
                Dim tempsa As Double
                tempsa = (TPrate - ((TPrate * tempsb) / 100) - tempsc) * dblsaamt / 1000

                tempsa = Math.Round(tempsa / intmode)
                txtPrm.Text = tempsa
            Else
                ' Every term band sets tempdouble to 0 here, so the part above 500000 is priced at
                ' the same rate as the first 500000. The split changes only where the division by
                ' mode happens before the single final rounding.
                tempdouble = 0
                If Val(ComboPolTerm.Text) < 10 Then
                    tempdouble = 0
                ElseIf Val(ComboPolTerm.Text) > 9 And Val(ComboPolTerm.Text) < 15 Then
                    tempdouble = 0
                ElseIf Val(ComboPolTerm.Text) > 14 And Val(ComboPolTerm.Text) < 20 Then
                    tempdouble = 0
                ElseIf Val(ComboPolTerm.Text) > 19 And Val(ComboPolTerm.Text) < 25 Then
                    tempdouble = 0
                ElseIf Val(ComboPolTerm.Text) > 14 Then
                    tempdouble = 0
                End If
                Dim tempsa500000 As Object
                Dim tempsamorethan500000 As Double
                tempsa500000 = (TPrate - ((TPrate * tempsb) / 100) - tempsc) * 500000 / 1000
                tempsa500000 = tempsa500000 / intmode
                tempsamorethan500000 = (TPrate - ((TPrate * tempsb) / 100) - tempsc - tempdouble) * (dblsaamt - 500000) / 1000
                tempsamorethan500000 = tempsamorethan500000 / intmode
                txtPrm.Text = Math.Round(tempsa500000 + tempsamorethan500000)
            End If
        Loop

    End Sub

    ''' <summary>
    ''' The sum assured is kept within 100000 (for plan 159 only) and 2500000, and is rounded down
    ''' to a multiple of 25000.
    ''' </summary>
    Private Sub Calprm159()
        Dim intPolterm1 As Integer = ComboPolTerm.Text
        Dim IntPpt1 As Integer = ComboPPT.Text
        Dim txtplancode1 As String = txtPlanCode.Text
        Dim stmode As String = ComboMode.Text
        Dim intLBD As Integer = 0
        Dim dblMaxbssa As Double = 2500000
        If txtplancode1 = "159" Then
            If Val(txtSA.Text) < 100000 Then
                txtSA.Text = "100000"
            End If
        End If
        If Val(txtSA.Text) > dblMaxbssa Then txtSA.Text = dblMaxbssa
        Dim intsa As Double = Val(txtSA.Text)
        Dim tpRateLocal As Double = 0
        If txtplancode1 = "159" Then intLBD = Val(txtLBD.Text)
        If Val(txtSA.Text) Mod 25000 > 0 Then txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 25000
        ' Regular-premium pricing is used unless PPT is "1" or the mode starts with "S". The
        ' single-premium branch looks up the rate with PPT 1 and applies no mode rebate or
        ' divisor.
        If Not (ComboPPT.Text = "1" Or Mid(stmode, 1, 1) = "S") Then
            FindTP_rate(txtplancode1, intPolterm1, IntPpt1, intLBD)
            Dim intmode As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                intmode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                intmode = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                intmode = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                intmode = 12
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                intmode = 1
            End If
            ' Mode rebate percentage: yearly 2, half-yearly 1, all other modes 0.
            Dim tempsb As Double = 0
            If txtplancode1 = "159" Then
                If Mid(ComboMode.Text, 1, 1) <> "Y" Then
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        tempsb = 1
                    Else

                        tempsb = 0
                    End If
                Else
                    tempsb = 2
                End If
            End If
            ' A rebate of 1 per thousand applies from a sum assured of 200000 upward.
            Dim tempsc As Double = 0
            If intsa < Val(200000) Then
                tempsc = 0
            Else
                tempsc = 1
            End If
            Dim SA As Double = intsa
            ' Example: TPrate 50, yearly mode, SA 300000 gives (50 − 1 − 1)·300 = 14400.
            Dim prem As Double = (TPrate - ((TPrate * tempsb) / 100) - tempsc) * SA / 1000
            prem = Math.Round(prem / intmode)
            txtPrm.Text = prem
            ' The subsidiary premium field is hidden because this plan does not use it.
            LblSubsPrm.Visible = False
            txtSubsPrm.Visible = False
            LblSubsPrm.ForeColor = Color.White

        Else
            FindTP_rate(txtplancode1, intPolterm1, 1, intLBD)
            Dim tempsc As Double = 0
            If intsa < Val(200000) Then
                tempsc = 0
            Else
                tempsc = 1
            End If


            Dim SA As Double = intsa
            Dim tp As Double = TPrate

            ' Single premium is the rate less the large-sum rebate per thousand, with no mode
            ' adjustment.
            Dim prem As Double = (tp - tempsc) * SA / 1000
            prem = Math.Round(prem / 1)
            txtPrm.Text = Math.Round(prem / 1)

        End If

    End Sub

    Private Sub Calprm162()
        Dim intPolterm1 As Integer = ComboPolTerm.Text
        Dim IntPpt1 As Integer = ComboPPT.Text
        Dim txtplancode1 As String = txtPlanCode.Text
        Dim stmode As String = ComboMode.Text
        Dim intLBD As Integer = 0
        ' Plan 162 raises any sum assured below 500000 to that minimum and tells the user.
        If txtplancode1 = "162" Then
            If Val(txtSA.Text) < Val(500000) Then
                txtSA.Text = "500000"
                MsgBox("SA changed to 500000 which is minimum for this plan.", MsgBoxStyle.Information, m.strCompany)
            End If
        End If
        Dim dblsaamt As Double = Val(txtSA.Text)
        Dim tpRateLocal As Double = 0
        If txtplancode1 = "162" Then intLBD = Val(txtNBD.Text)
        FindTP_rate(txtplancode1, intPolterm1, IntPpt1, intLBD)
        Dim intmode As Integer = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            intmode = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            intmode = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            intmode = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            intmode = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            intmode = 12
        End If
        Dim tempsb As Double = 0
        If txtplancode1 = "162" Then
            If Mid(ComboMode.Text, 1, 1) <> "Y" Then
                If Mid(ComboMode.Text, 1, 1) = "H" Then
                    tempsb = 1
                Else

                    tempsb = 0
                End If
            Else
                tempsb = 2
            End If
        End If
        ' In regular modes, 0.5 per thousand is deducted from 5000000 upward. In single mode the
        ' deduction is 2 from the same threshold.
        Dim tempsc As Double = 0
        If Mid(ComboMode.Text, 1, 1) <> "S" Then
            If dblsaamt >= Val(5000000) Then
                tempsc = 0.5
            Else
                tempsc = 0
            End If
        Else
            If Val(txtSA.Text) < Val(5000000) Then
                tempsc = Val(0)
            Else
                tempsc = Val(2)
            End If
        End If

        Dim prem As Double = (TPrate - ((TPrate * tempsb) / 100) - tempsc) * dblsaamt / 1000
        prem = Math.Round(prem / intmode)
        txtPrm.Text = prem
        ' Maturity is computed after the premium is written to the form.
        calmaturityamount162()

    End Sub


    Private Sub Calprm164()
        ' Nothing is computed until both term and PPT are chosen.
        If ComboPolTerm.Text <> "" Then
            If ComboPPT.Text <> "" Then
                Dim txtplancode1 As String = txtPlanCode.Text
                Dim intPolterm1 As Integer = ComboPolTerm.Text
                Dim IntPpt1 As Integer = ComboPPT.Text
                Dim stmode As String = ComboMode.Text
                Dim intLBD As Integer = 0
                ' For plan 164 the sum assured is kept within 500000–2400000. It is then rounded
                ' down to a multiple of 100000 for any plan code.
                If txtplancode1 = "164" Then
                    If Val(txtSA.Text) < 500000 Then
                        txtSA.Text = "500000"
                    ElseIf Val(txtSA.Text) > 2500000 - 100000 Then
                        txtSA.Text = "2400000"
                    End If
                End If

                txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 100000
                Dim intsa As Double = Val(txtSA.Text)
                Dim tpRateLocal As Double = 0
                intLBD = Val(txtNBD.Text)

                Dim planarray As String = ""
                ' When term equals PPT, the rate is looked up with 100 as the PPT argument.
                If intPolterm1 <> IntPpt1 Then
                    FindTP_rate(txtplancode1, intPolterm1, IntPpt1, intLBD)
                Else
                    FindTP_rate(txtplancode1, intPolterm1, 100, intLBD)
                End If

                ' Only yearly, single and half-yearly get a divisor, so any other mode leaves
                ' intmode at 0.
                Dim intmode As Integer = 0
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    intmode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    intmode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    intmode = 2

                End If

                ' Annualises the premium currently shown in txtPrm, i.e. the previous result. It
                ' is used only for the single-mode rebate check.
                Dim tmpPrem As Double = Val(txtPrm.Text) * intmode

                Dim tempsb As Double = 0
                ' Only yearly mode earns a rebate here, 1% of the rate.
                If Mid(ComboMode.Text, 1, 1) <> "Y" Then
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        tempsb = 0
                    Else
                        tempsb = 0
                    End If
                Else
                    tempsb = 1
                End If
                Dim tempsc As Double = 0

                ' Single mode deducts 1 per thousand when the previous annualised premium is at
                ' least 2500000.
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    If tmpPrem >= Val(2500000) Then
                        tempsc = 1
                    End If
                End If

                Dim SA As Double = intsa

                Dim prem1 As Double = (TPrate - ((TPrate * tempsb) / 100) - tempsc) * SA / 1000
                prem1 = Math.Round(prem1 / intmode)

                txtPrm.Text = prem1
                ' The grid is rebuilt from the newly written premium.
                FILLGRID164()
            End If
        End If

    End Sub
    Private Sub calAllValues822()
        ' With the sum-assured option the premium is computed directly. The premium and maturity
        ' options first derive the sum assured from those inputs, then compute the premium.
        If RadioSA.Checked = True Then
            Call Calprm822()

        End If

        If RadioPrm.Checked = True Then
            CalSaFromPREAllNewPlan()
            Call Calprm822()

        End If
        If RadioMat.Checked = True Then
            CalSaFromMatAllNewPlan()
            Call Calprm822()
        End If
        ' The maturity box is reset to "0" after the calculation and before the grid is filled.
        txtMatAmt.Text = "0"
        FILLGRID822()
    End Sub
    Private Sub calAllValues823()
        If RadioSA.Checked = True Then
            Call Calprm823()

        End If

        If RadioPrm.Checked = True Then
            CalSaFromPREAllNewPlan()
            Call Calprm823()

        End If
        If RadioMat.Checked = True Then
            CalSaFromMatAllNewPlan()
            Call Calprm823()
        End If
        txtMatAmt.Text = "0"
        FILLGRID823()
    End Sub
    ''' <summary>
    ''' Plan 817 uses the shared Calprm and CalMaturityAmount routines, then fills the grid and
    ''' calls doTempStore.
    ''' </summary>
    Private Sub calAllValues817()
        If RadioSA.Checked = True Then
            Call Calprm()
            CalMaturityAmount()
        End If

        If RadioPrm.Checked = True Then
            CalSaFromPREAllNewPlan()
            Call Calprm()
            CalMaturityAmount()
        End If
        If RadioMat.Checked = True Then
            CalSaFromMatAllNewPlan()
            Call Calprm()
            CalMaturityAmount()

        End If
        FillGrid()
        doTempStore()
    End Sub

    Private Sub Calprm822()
        If ComboPolTerm.Text <> "" Then
            If ComboPPT.Text <> "" Then
                Dim txtplancode1 As String = txtPlanCode.Text
                Dim intPolterm1 As Integer = ComboPolTerm.Text
                Dim IntPpt1 As Integer = ComboPPT.Text
                Dim stmode As String = ComboMode.Text
                Dim intLBD As Integer = 0
                ' For plan 822 the sum assured is kept within 600000–2400000. It is then rounded
                ' down to a multiple of 100000.
                If txtplancode1 = "822" Then
                    If Val(txtSA.Text) < 600000 Then
                        txtSA.Text = "600000"
                    ElseIf Val(txtSA.Text) > 2500000 - 100000 Then
                        txtSA.Text = "2400000"
                    End If
                End If

                txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 100000
                Dim intsa As Double = Val(txtSA.Text)
                Dim tpRateLocal As Double = 0

                intLBD = Val(txtNBD.Text)
                Dim planarray As String = ""

                ' The rate comes straight from the rate-table function into the shared TPrate
                ' field, instead of through FindTP_rate.
                TPrate = TPrates.TPRateTables.TPratesNew(txtplancode1, intPolterm1, IntPpt1, intLBD)
                Dim intmode As Integer = 0

                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    intmode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    intmode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    intmode = 2

                End If

                Dim tmpPrem As Double = Val(txtPrm.Text) * intmode

                Dim tempsb As Double = 0
                ' Half-yearly mode sets −2, which adds 2% to the rate. Yearly and all other modes
                ' add nothing.
                If Mid(ComboMode.Text, 1, 1) <> "Y" Then
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        tempsb = -2
                    Else
                        tempsb = 0
                    End If
                Else
                    tempsb = 0
                End If
                Dim tempsc As Double = 0

                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    If tmpPrem >= Val(2500000) Then
                        tempsc = 1
                    End If
                End If

                Dim SA As Double = intsa

                ' Example: TPrate 60, half-yearly, SA 1000000 gives (60 + 1.2)·1000 = 61200, which
                ' divided by 2 is 30600.
                Dim prem1 As Double = (TPrate - ((TPrate * tempsb) / 100) - tempsc) * SA / 1000
                prem1 = Math.Round(prem1 / intmode)

                txtPrm.Text = prem1
                FILLGRID822()

            End If
        End If
    End Sub
End Class
