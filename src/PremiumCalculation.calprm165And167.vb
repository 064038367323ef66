' Prices a plan from a monthly premium typed into txtPropAge. It validates the form, sets sum
' assured to 250 times that premium, finds the entry age, converts the premium to the chosen
' payment mode, and adds optional AB and term rider premiums into a total. Results are written
' back into the form's text boxes, and the total is also copied to POLICY_MASTER. Checkboxes cbAB
' and cbTRsa decide which riders are priced, and FindTermRiderRate runs before TRrate is read. A
' second routine, calprm167, has an empty body.
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

#Region "Agent165"
    Private Sub CalPrm165()
        Dim TRSAeror As Boolean = False

        Dim TermRiderBlank As Boolean = False
        Dim IntAge As Integer
        Dim MoneyBackPer As Double
        Dim basicpremiumPer As Double

        Dim Mode As String
        Dim PMdob As Date
        Dim DateOfCommencement As Date
        Dim GSTFigure As Double
        Dim PolicyTerm As Integer
        Dim PremiumPayingTerm As Integer

        Dim BasicSumAssured As Double
        Dim BasicPremium As Double
        Dim rudraksha As Double
        Dim DeathBenefitFigure As Double
        Dim MoneyBackFigure As Double
        Dim CIRFigure As Double
        Dim TotalSumAssured As Double
        Dim TotalBasicPremium As Double
        Dim TotalpremiumWithgst As Double
        Dim FullPerc As Double
        Dim perc As Double
        Dim woperc As Double
        Dim countperc As Double
        Dim rperc As Double
        txtPropAge.Focus()

        ' Sum assured is reset to zero first, so a failed validation leaves no figure from an
        ' earlier run.
        PMSumAssured.Text = "0"

        Label9.Text = "Mly Prm."

        ' Checks stop at the first failure: policy term, then premium term, then a numeric monthly
        ' premium. Nothing is calculated unless all three pass.
        If pmpolicyterm.Text = "" Then
            MsgBox("Policy Term Blank", MsgBoxStyle.Information, u.strCompany)
            pmpolicyterm.Focus()
        ElseIf pmpremiumterm.Text = "" Then
            MsgBox("Premium Term Blank", MsgBoxStyle.Information, u.strCompany)
            pmpremiumterm.Focus()
        ElseIf txtPropAge.Text = "" Or Not IsNumeric(txtPropAge.Text) Then
            MsgBox("Please enter monthly premium", MsgBoxStyle.OkOnly)
            txtPropAge.Focus()
        Else
            PMSumAssured.Text = Val(txtPropAge.Text) * 250
            PolicyTerm = CInt(pmpolicyterm.Text)
            PremiumPayingTerm = CInt(pmpremiumterm.Text)

            Mode = pmMODE.Text
            IntAge = 0
            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
            ' Age is rounded to the nearest birthday: six or more months past a birthday counts as
            ' the next year, so 34 years 7 months gives 35 and 34 years 5 months gives 34.
            If diffmm >= 6 Then
                Age = diffyyyy + 1
            Else
                Age = diffyyyy
            End If
            EntryAge.Text = Age
            IntAge = Age
            Dim MinModPremium As Double = 0
            ' Entrants aged 50 or more need at least 400 a month, and younger ones need 250. Below
            ' that, only a message is shown and no premium is filled in.
            If IntAge >= 50 Then
                MinModPremium = 400
            Else
                MinModPremium = 250
            End If

            If Val(txtPropAge.Text) >= MinModPremium Then
                If Val(txtPropAge.Text) Mod 50 > 0 Then
                    MsgBox("Monthly Premium needs to be multiple of 50.Made as such.", MsgBoxStyle.Information, u.strCompany)
                    PMSumAssured.Text = Val(PMSumAssured.Text) - (Val(PMSumAssured.Text) Mod 50)
                End If

                'CalModPremium
                Dim iyearunitMODE As Double = 0
                Dim modeofpayment As String
                ' Mode is matched on its first letter, ignoring case. For a monthly premium of
                ' 1000, yearly gives 1000*12*0.98 = 11760, half-yearly gives 1000*12*0.99/2 =
                ' 5940, quarterly gives 3000 and monthly gives 1000. Any other first letter leaves
                ' the previous modal premium in place.
                If UCase(Mid(pmMODE.Text, 1, 1)) = "Y" Then
                    iyearunitMODE = 2
                    txtBasicSAModalPremium.Text = Val(txtPropAge.Text) * 12 * 0.98
                ElseIf UCase(Mid(pmMODE.Text, 1, 1)) = "H" Then
                    iyearunitMODE = 1
                    txtBasicSAModalPremium.Text = Val(txtPropAge.Text) * 12 * 0.99 / 2
                ElseIf UCase(Mid(pmMODE.Text, 1, 1)) = "Q" Then
                    txtBasicSAModalPremium.Text = Val(txtPropAge.Text) * 12 / 4
                ElseIf UCase(Mid(pmMODE.Text, 1, 1)) = "M" Then
                    txtBasicSAModalPremium.Text = Val(txtPropAge.Text) * 12 / 12
                End If

                txtTotalModalPremium.Text = txtBasicSAModalPremium.Text

                If cbAB.Checked = False Then
                    txtABsa.Text = ""
                    txtABprm.Text = ""
                Else
                    txtABsa.Text = PMSumAssured.Text

                    ' The AB yearly premium is 1 per 1000 of sum assured, because sum assured is
                    ' 250 times the monthly premium. A monthly premium of 1000 gives 250 a year,
                    ' then 125, 62.5 or Int(250/12) = 20 depending on mode. These mode checks
                    ' compare the first letter case-sensitively.
                    Dim ABYearlyPremium As Double = Val(txtPropAge.Text) * 250 / 1000

                    If Mid(pmMODE.Text, 1, 1) = "Y" Then txtABprm.Text = ABYearlyPremium
                    If Mid(pmMODE.Text, 1, 1) = "H" Then txtABprm.Text = ABYearlyPremium / 2
                    If Mid(pmMODE.Text, 1, 1) = "Q" Then txtABprm.Text = ABYearlyPremium / 4
                    If Mid(pmMODE.Text, 1, 1) = "M" Then txtABprm.Text = Int(ABYearlyPremium / 12)

                    Dim ABModPremium As Double
                    ABModPremium = Val(txtABprm.Text) + 0
                    ABModPremium = Math.Round(ABModPremium)
                End If

                If cbTRsa.Checked = False Then
                    txtTRSA.Text = ""
                    txtTRprm.Text = ""
                Else
                    txtTRSA.Text = PMSumAssured.Text
                    ' The term rider is allowed only for entry age over 17, age plus term under
                    ' 61, and a term of at least 10 years. Otherwise the rider is unticked and its
                    ' fields are cleared.
                    If Not (Val(EntryAge.Text) > 17 And (Val(EntryAge.Text) + Val(pmpolicyterm.Text)) < 61 And Val(pmpolicyterm.Text) > 9) Then
                        cbTRsa.Checked = False
                        txtTRSA.Text = ""
                        txtTRprm.Text = ""
                    Else
                        If Not txtTRSA.Text = "" Then
                            ' Sum assured is 250 times the monthly premium, so it fails this test
                            ' unless the premium is a multiple of 4. For example, 1050 gives
                            ' 262500, which leaves a remainder of 500 and sets the flag that
                            ' blocks pricing.
                            TRSAeror = Val(txtTRSA.Text) Mod 1000 > 0
                            If TRSAeror = False Then
                                ' Limits apply in order: raise to 100000, then cap at the basic
                                ' sum assured, then cap at 2500000. A basic sum assured of 75000
                                ' is lifted to 100000 and then pulled back to 75000.
                                If Val(txtTRSA.Text) < 100000 Then
                                    txtTRSA.Text = "100000"
                                End If
                                If Val(txtTRSA.Text) > Val(PMSumAssured.Text) Then
                                    txtTRSA.Text = PMSumAssured.Text
                                End If
                                If Val(txtTRSA.Text) > 2500000 Then
                                    txtTRSA.Text = "2500000"
                                End If
                            End If
                        Else
                            MsgBox("Term Rider SA Blank", MsgBoxStyle.Information, u.strCompany)
                            txtTRSA.Focus()
                            TermRiderBlank = True
                        End If
                    End If

                End If

                ' This block also runs when the term rider is unticked or ineligible. Its sum
                ' assured is then empty and Val gives 0, so the rider premium is 0 and the total
                ' is still rebuilt from the basic and AB premiums.
                If TRSAeror = False Then
                    If TermRiderBlank = False Then
                        FindTermRiderRate(Val(EntryAge.Text), Val(pmpolicyterm.Text), Val(pmpremiumterm.Text))
                        txtTRprm.Text = Math.Round(Val(txtTRSA.Text) * TRrate / 1000)
                        ' Here the mode is compared as full text. "Yearly" divides by 1000, "Half
                        ' Yearly" by 2000 and "Quarterly" by 4000; any other text, monthly
                        ' included, divides by 12000.
                        If pmMODE.Text = "Yearly" Then
                            txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 1000
                        ElseIf pmMODE.Text = "Half Yearly" Then
                            txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 2000
                        ElseIf pmMODE.Text <> "Quarterly" Then
                            txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 12000
                        Else
                            txtTRprm.Text = Val(txtTRSA.Text) * TRrate / 4000
                        End If

                        ' The total is the modal basic premium plus the AB and term rider
                        ' premiums, rounded to a whole number. The PWB and CIR riders are then
                        ' unticked and cleared.
                        txtTotalModalPremium.Text = Math.Round(Val(txtTotalModalPremium.Text) + Val(txtABprm.Text) + Val(txtTRprm.Text))
                        POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text

                        cbPWB.Checked = False
                        cbCIR.Checked = False
                        txtCIRsa.Text = ""
                        txtPWBsa.Text = ""
                        txtCIRprm.Text = ""
                        txtPWBprm.Text = ""
                    End If
                End If

            Else
                MsgBox("Minimum Monthly Premium needs to be " & MinModPremium, MsgBoxStyle.Information, u.strCompany)
            End If
        End If

        ' The loop body runs once. If the multiple-of-1000 flag is set, it clears the flag, shows
        ' the message and focuses the term rider field, and the loop condition then ends it.
        Do
            If TRSAeror = True Then
                TRSAeror = False
                MsgBox("Term Rider SA to be multiple of 1000", MsgBoxStyle.Information, u.strCompany)
                txtTRSA.Focus()
            Else
                Exit Do
            End If
        Loop While TRSAeror = True

        TermRiderBlank = False
    End Sub

#End Region

#Region "Agent167"
    ''' <summary>
    ''' The body is empty, so calling it changes nothing on the form.
    ''' </summary>
    Private Sub calprm167()
    End Sub
#End Region
End Class
