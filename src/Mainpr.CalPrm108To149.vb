' Premium calculators for four plan codes on the Mainpr form, each reading the plan code, term,
' paying term, mode and sum assured from the form's controls and writing the premium back to
' txtPrm. Each method calls FindTP_rate first and then works from TPrate, so that call must come
' before any formula. Each turns the rate per thousand into a modal premium the same way: take off
' a mode-based loyalty percentage, then a flat rebate per thousand, multiply by SA/1000, and
' divide by the number of instalments a year. Calprm136 also fills in the maturity amount and IRR,
' and Calprm149 splits the sum assured across a 500000 ceiling.
Imports System.Data.SQLite
Imports System.Drawing.Color

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Premium for plan "108": the sum assured is raised to at least 50000, then the rate is
    ''' reduced by the mode loyalty percentage and a rebate tier. It also runs the maturity
    ''' calculation and shows the sum assured as a survival-benefit figure.
    ''' </summary>
    Private Sub CalPrm108()

        Dim PT, PPT, NBD, Modefactor As Integer
        Dim Plan, Mode As String
        Dim SA, LoyaltyPercent As Double
        Plan = (txtPlanCode.Text)
        PT = CInt(ComboPolTerm.Text)
        PPT = CInt(ComboPPT.Text)
        Mode = ComboMode.Text
        NBD = 0
        Dim Prm As Double
        If Plan = "108" Then
            If Val(txtSA.Text) < 50000 Then
                txtSA.Text = "50000"

            End If

        End If
        SA = Val(txtSA.Text)
        Prm = 0
        If Plan = "108" Then
            NBD = Val(txtNBD.Text)
        End If

        FindTP_rate(Plan, PT, PPT, NBD)
        ' Instalments per year taken from the first letter of the mode; Single counts as one
        ' payment, like Yearly.
        Modefactor = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            Modefactor = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            Modefactor = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            Modefactor = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            Modefactor = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            Modefactor = 12
        End If
        ' Yearly takes 3% off the rate, Half-yearly 1.5%, and a mode starting "Mon" adds 5%
        ' through a negative value; Quarterly and Single are unchanged.
        LoyaltyPercent = 0
        If Plan = "108" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                LoyaltyPercent = 3
            ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    LoyaltyPercent = -5
                Else
                    LoyaltyPercent = 0
                End If
            Else
                LoyaltyPercent = 1.5
            End If
        End If

        ' Flat rebate per thousand sum assured: none below 55000, 1 from 55000 to 100000
        ' inclusive, 2 above that.
        Dim BonusAmount As Double = 0
        If SA < 55000 Then
            BonusAmount = 0
        ElseIf SA >= 55000 And SA <= 100000 Then
            BonusAmount = 1
        Else
            BonusAmount = 2

        End If

        ' Worked case: a rate of 50, Yearly, SA 100000 gives (50 − 1.5 − 1) × 100000/1000 = 4750,
        ' which is divided by 1 and rounded to 4750.
        Prm = ((TPrate - (TPrate * LoyaltyPercent / 100) - BonusAmount) * SA / 1000)
        Prm = Math.Round(Prm / Modefactor)
        txtPrm.Text = (Prm)
        ' Run after txtPrm is set, so the maturity routine sees the new premium.
        Calmaturityamount106()
        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        LblSubsPrm.ForeColor = White
        LblSubsPrm.Text = "+ Survival Benefits"
        ' Rounded text of the possibly raised sum assured, shown under the "+ Survival Benefits"
        ' label.
        txtSubsPrm.Text = Math.Round(Val(txtSA.Text))


    End Sub
    ''' <summary>
    ''' Premium for plan "114", rated on an age band taken from txtEntryAge2. Nothing is calculated
    ''' when that box is empty or not numeric; the user gets a message and the box gets focus.
    ''' </summary>
    Private Sub Calprm114()

        Dim PT, PPT, NBD, Age, Modefactor As Integer
        Dim Plan, Mode As String
        Dim SA, LoyaltyPercent, BonusAmount, Prm As Double
        Plan = (txtPlanCode.Text)
        PT = CInt(ComboPolTerm.Text)
        PPT = CInt(ComboPPT.Text)
        Mode = ComboMode.Text
        NBD = 0

        ' No plan check here, unlike the other methods: any plan sent here is raised to the 50000
        ' minimum.
        If Val(txtSA.Text) < 50000 Then
            txtSA.Text = "50000"
        End If
        SA = Val(txtSA.Text)
        Prm = 0
        If Plan = "114" Then
            NBD = Val(txtNBD.Text)
        End If

        If txtEntryAge2.Text = "" Then
            MsgBox("Please calculate Dependent's Age", MsgBoxStyle.Information, m.strCompany)
            txtEntryAge2.Focus()

        ElseIf IsNumeric(txtEntryAge2.Text) = True Then

            Age = Val(txtEntryAge2.Text)
            Dim flag As String = ""
            ' Ages are collapsed into band keys: under 10 becomes 9, 10–19 becomes 19, and 20 or
            ' more becomes 99, so the rate lookup only ever sees one of those three values.
            If Age >= 10 Then


                If Age > 9 And Age < 20 Then
                    Age = 19
                Else
                    Age = 99
                End If

            Else
                Age = 9
            End If

            ' Arguments go in a different order from the other methods: plan, NBD, the age band,
            ' then the term.
            FindTP_rate(Plan, NBD, Age, Val(PT))
            Modefactor = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Modefactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Modefactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Modefactor = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Modefactor = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Modefactor = 12
            End If
            LoyaltyPercent = 0
            If Plan = "114" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    LoyaltyPercent = 3
                ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                    If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                        LoyaltyPercent = -5
                    Else
                        LoyaltyPercent = 0
                    End If
                Else
                    LoyaltyPercent = 1.5
                End If
            End If

            ' Single mode gets no rebate; otherwise the tiers match CalPrm108 (0, 1 or 2 per
            ' thousand, split at 55000 and 100000).
            BonusAmount = 0
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                BonusAmount = 0
            ElseIf SA < 55000 Then
                BonusAmount = 0
            ElseIf SA >= 55000 And SA <= 100000 Then
                BonusAmount = 1
            Else
                BonusAmount = 2

            End If


            Prm = ((TPrate - (TPrate * LoyaltyPercent / 100) - BonusAmount) * SA / 1000)
            Prm = Math.Round(Prm / Modefactor)
            txtPrm.Text = Prm
        Else
            ' Reached only when the box holds text that IsNumeric rejects.
            MsgBox("Dependent's age invalid", MsgBoxStyle.Information, m.strCompany)
            txtEntryAge2.Focus()

        End If



    End Sub
    ''' <summary>
    ''' Premium, maturity amount and IRR for plan "136", with one route for regular premiums and
    ''' another for single premium.
    ''' </summary>
    Private Sub Calprm136()

        ' Fixed bonus rate per thousand per year, used below in the maturity formula.
        txtBonusRate.Text = "60"
        Dim PT, PPT, NBD As Integer
        Dim Plan, Mode As String
        Dim SA As Double

        Dim LoyaltyPercent As Double
        ' A paying term of "01" forces Single mode before Mode is read, so the single-premium
        ' branch below is chosen.
        If ComboPPT.Text = "01" Then
            ComboMode.Text = "Single"
        End If
        Plan = (txtPlanCode.Text)

        PT = Val(ComboPolTerm.Text)
        PPT = Val(ComboPPT.Text)
        Mode = ComboMode.Text
        NBD = Val(txtNBD.Text)
        If (Plan = "136") Then
            If Val(txtSA.Text) < 50000 Then
                txtSA.Text = "50000"

            End If
        End If

        ' Sum assured rounded down to a multiple of 25000, e.g. 130000 becomes 125000; this runs
        ' after the 50000 floor.
        If Val(txtSA.Text) Mod 25000 > 0 Then
            txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 25000
        End If

        SA = Val(txtSA.Text)
        Dim Prm As Double = 0
        Dim BonusValue As Double = 0.0
        Dim LAamount As Double = 0.0
        ' Regular-premium route: any mode other than Single with a paying term other than "01".
        If Not (ComboPPT.Text = "01" Or Mid(Mode, 1, 1) = "S") Then
            FindTP_rate(Plan, PT, PPT, NBD)
            Dim divisor As Integer = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                divisor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                divisor = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                divisor = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                divisor = 12
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                divisor = 1
            End If


            ' No Monthly loading here, unlike the other plans: Monthly, Quarterly and Single all
            ' stay at 0%.
            LoyaltyPercent = 0
            If Plan = "136" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    LoyaltyPercent = 3
                ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                    LoyaltyPercent = 0
                Else
                    LoyaltyPercent = 1.5
                End If
            End If
            ' Rebate per thousand rises with the sum assured: 0 below 100000, then 1, 2, 3 and 4
            ' at 100000, 250000, 500000 and 2000000, and 5 from 5000000.
            Dim LoyaltyBonus As Double = 0
            If SA < 100000 Then
                LoyaltyBonus = 0
            ElseIf SA >= 100000 And SA < 250000 Then
                LoyaltyBonus = 1
            ElseIf SA >= 250000 And SA < 500000 Then
                LoyaltyBonus = 2
            ElseIf SA >= 500000 And SA < 2000000 Then
                LoyaltyBonus = 3
            ElseIf SA >= 2000000 And SA < 5000000 Then
                LoyaltyBonus = 4
            ElseIf SA >= 5000000 Then
                LoyaltyBonus = 5
            End If
            Prm = ((TPrate - (TPrate * LoyaltyPercent / 100) - (LoyaltyBonus)) * SA / 1000)
            Prm = Math.Round(Prm / divisor)
            txtPrm.Text = Prm
            ' Total bonus over the term: for SA 100000 and a term of 20, 60 × 100000 × 20 / 1000 =
            ' 120000.
            BonusValue = Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text) / 1000
            ' Extra amount per thousand sum assured, taken from the rate typed into txtLArate.
            LAamount = Val(txtSA.Text) * Val(txtLArate.Text) / 1000
            txtMatAmt.Text = Val(txtSA.Text) + BonusValue + LAamount
            ' IRR is copied into txtIRR only after CalIRR runs, which needs txtPrm and txtMatAmt
            ' set first.
            CalIRR()
            txtIRR.Text = IRR
            LblSubsPrm.Visible = False
            txtSubsPrm.Visible = False
            LblSubsPrm.ForeColor = White
            loyaltyPercentage.Text = "%  SA"
            loyaltyPercentage.Visible = True


        Else

            ' Single-premium route: the rate is looked up with a paying term of 1, whatever
            ' ComboPPT holds.
            FindTP_rate(Plan, PT, 1, NBD)
            Dim BonusPercent As Double = 0.00
            ' Single-premium rebate per thousand: none below 500000, then 1, 1.5 from 2000000, and
            ' 2 from 5000000; no loyalty percentage is applied.
            If SA >= 500000 And SA < 2000000 Then
                BonusPercent = 1
            ElseIf SA >= 2000000 And SA < 5000000 Then
                BonusPercent = 1.5
            ElseIf SA >= 5000000 Then
                BonusPercent = 2
            End If
            Prm = ((TPrate - (BonusPercent)) * SA / 1000)
            Prm = Math.Round(Prm / 1)
            txtPrm.Text = Math.Round(Prm / 1)
            BonusValue = Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text) / 1000
            LAamount = Val(txtSA.Text) * Val(txtLArate.Text) / 1000
            txtMatAmt.Text = Val(txtSA.Text) + BonusValue + LAamount
            ' The single-premium IRR gets the term, premium and maturity amount as arguments, read
            ' back from the controls just filled.
            CalIRR_SP(Val(ComboPolTerm.Text), Val(txtPrm.Text), Val(txtMatAmt.Text))
            txtIRR.Text = IRR

        End If

    End Sub
    ''' <summary>
    ''' Premium for plan "149", where the part of the sum assured that falls under a 500000 ceiling,
    ''' net of the existing amount in txtSubsPrm plus m.Plan149ACCsa, is rated without the
    ''' term-based rebate Bonus02, and the part above it is rated with Bonus02 deducted.
    ''' </summary>
    Private Sub Calprm149()

        Dim PT, PPT, NBD, Modefactor As Integer
        Dim Plan, Mode As String
        Dim LoyaltyPercent As Double

        Dim SA, ASA, BonusAmount, Prm, LSum, ASum As Double
        Dim bool As Boolean
        Dim Bonus02 As Double = 0
        bool = False

        Dim Bonus01 As Object


        Dim Prm2 As Double


        ' An empty existing amount is treated as 0, which later leads to the single-pass
        ' calculation in the While loop.
        If txtSubsPrm.Text = "" Then
            txtSubsPrm.Text = 0
        End If
        If IsNumeric(txtSubsPrm.Text) Then


            ' Existing amount rounded down to whole thousands (123456 becomes 123000), then capped
            ' at 500000; a non-zero amount under 100000 is raised to 100000.
            If Val(txtSubsPrm.Text) Mod 1000 > 0 Then
                txtSubsPrm.Text = Val(txtSubsPrm.Text) - (Val(txtSubsPrm.Text) Mod 1000)
            End If
            If Val(txtSubsPrm.Text) > 500000 Then
                txtSubsPrm.Text = "500000"

            ElseIf Val(txtSubsPrm.Text) > 0 And Val(txtSubsPrm.Text) < 100000 Then
                txtSubsPrm.Text = "100000"


            End If

            Plan = (txtPlanCode.Text)
            PT = CInt(ComboPolTerm.Text)
            PPT = CInt(ComboPPT.Text)
            Mode = ComboMode.Text
            NBD = 0
            SA = Val(txtSA.Text)
            Prm = 0
            If Plan = "149" Then
                NBD = Val(txtNBD.Text)
            End If
            FindTP_rate(Plan, PT, PPT, NBD)

            Modefactor = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Modefactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                Modefactor = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                Modefactor = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                Modefactor = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                Modefactor = 12
            End If
            LoyaltyPercent = 0
            If Plan = "149" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    LoyaltyPercent = 3
                ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                    If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                        LoyaltyPercent = -5
                    Else
                        LoyaltyPercent = 0
                    End If
                Else
                    LoyaltyPercent = 1.5
                End If
            End If


            ' Single mode gets no rebate; other modes get 1, 1.5 or 1.75 per thousand from 300000,
            ' 500000 and 1000000.
            BonusAmount = 0.0
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                BonusAmount = 0.0
            Else
                If SA < 300000 Then
                    BonusAmount = 0.0
                ElseIf SA >= 300000 And SA < 500000 Then
                    BonusAmount = 1.0

                ElseIf SA >= 500000 And SA < 1000000 Then
                    BonusAmount = 1.5

                ElseIf SA >= 1000000 Then
                    BonusAmount = 1.75
                End If
            End If

            ' Combined existing amount, capped at 500000; bool is set only when it totals exactly
            ' 0, and that hands the work to the While loop.
            ASA = m.Plan149ACCsa + Val(txtSubsPrm.Text)
            If ASA < 500000 Then
                bool = (ASA = 0.0)
            Else
                ASA = 500000
            End If

            If Not bool Then
                ' Term rebate: under 10 gives 2.25, 10–14 gives 1.5, 15–19 gives 1.25, 20–24 gives
                ' 1.15, and 25 or more gives 1.
                If Val(ComboPolTerm.Text) < 10 Then
                    Bonus02 = 2.25
                ElseIf Val(ComboPolTerm.Text) > 9 And Val(ComboPolTerm.Text) < 15 Then
                    Bonus02 = 1.5
                ElseIf Val(ComboPolTerm.Text) > 14 And Val(ComboPolTerm.Text) < 20 Then
                    Bonus02 = 1.25
                ElseIf Val(ComboPolTerm.Text) > 19 And Val(ComboPolTerm.Text) < 25 Then
                    Bonus02 = 1.15
                ElseIf Val(ComboPolTerm.Text) > 14 Then
                    Bonus02 = 1

                End If
                ' Room left under the ceiling is 500000 minus the existing amount, e.g. 500000 −
                ' 200000 = 300000.
                If ASA < 500000 Then
                    LSum = 500000 - ASA
                    ASum = 0
                    Prm2 = 0
                    ' With 300000 of room and SA 500000, the first 300000 is rated without Bonus02
                    ' and the remaining 200000 with it; an SA within the room is rated fully
                    ' without Bonus02.
                    If SA > LSum Then
                        ASum = LSum
                        LSum = SA - ASum
                        Prm = (TPrate - (TPrate * LoyaltyPercent / 100) - (BonusAmount)) * ASum / 1000
                        Prm = Prm + ((TPrate - (TPrate * LoyaltyPercent / 100) - (BonusAmount) - Bonus02) * LSum / 1000)
                        txtPrm.Text = Math.Round(Prm / Modefactor)
                    Else
                        Prm = (TPrate - (TPrate * LoyaltyPercent / 100) - (BonusAmount)) * SA / 1000
                        Prm = Prm / Modefactor
                        txtPrm.Text = Math.Round(Prm)
                    End If
                Else
                    ' Once the ceiling is already used up, the whole sum assured carries the
                    ' Bonus02 deduction.
                    Prm = (TPrate - (TPrate * LoyaltyPercent / 100) - (BonusAmount) - Bonus02) * SA / 1000
                    Prm = Prm / Modefactor
                    txtPrm.Text = Math.Round(Prm)
                End If
            End If
        Else
            ' Shown for a non-numeric existing amount; no premium is calculated and bool stays
            ' False, so the loop below is skipped.
            MsgBox("Existing Sum Assured in Jeevan Anand not valid.", MsgBoxStyle.Information, m.strCompany)
        End If
        ' Runs at most once, since bool is cleared on entry; it handles the case of no existing
        ' amount.
        While bool
            bool = False

            ' Compares the sum assured text again, not SA; up to 500000 the whole amount is rated
            ' without Bonus02.
            If Val(txtSA.Text) <= 500000 Then
                Prm = ((TPrate - (TPrate * LoyaltyPercent / 100) - (BonusAmount)) * SA / 1000)
                Prm = Math.Round(Prm / Modefactor)
                txtPrm.Text = Prm
            Else

                Bonus02 = 0
                If Val(ComboPolTerm.Text) < 10 Then
                    Bonus02 = 2.25
                ElseIf Val(ComboPolTerm.Text) > 9 And Val(ComboPolTerm.Text) < 15 Then
                    Bonus02 = 1.5
                ElseIf Val(ComboPolTerm.Text) > 14 And Val(ComboPolTerm.Text) < 20 Then
                    Bonus02 = 1.25
                ElseIf Val(ComboPolTerm.Text) > 19 And Val(ComboPolTerm.Text) < 25 Then
                    Bonus02 = 1.15
                ElseIf Val(ComboPolTerm.Text) > 14 Then
                    Bonus02 = 1
                End If
                ' Above 500000: the first 500000 is rated without Bonus02 and the amount beyond it
                ' with Bonus02, each divided by the instalment count before the two are added and
                ' rounded.
                Bonus01 = (TPrate - (TPrate * LoyaltyPercent / 100) - (BonusAmount)) * 500000 / 1000
                Bonus01 = Bonus01 / Modefactor
                Prm2 = (TPrate - (TPrate * LoyaltyPercent / 100) - (BonusAmount) - Bonus02) * (SA - 500000) / 1000
                Prm2 = Prm2 / Modefactor
                txtPrm.Text = Math.Round(Bonus01 + Prm2)
            End If
        End While

    End Sub
End Class
