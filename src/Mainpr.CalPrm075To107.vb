' Premium calculations for a set of plan codes, each reading the plan, term, premium-paying term,
' mode and sum assured from the form's controls and writing the result to txtPrm. Every routine
' follows the same path: it raises the sum assured to the plan minimum by rewriting txtSA, reads a
' rounded NBD (LBD for plan 102), and calls FindTP_rate, which must run first because the formula
' then reads the shared TPrate field. The rate per 1000 is cut by a mode discount percentage and a
' flat rebate chosen by sum-assured band, scaled by the sum assured, divided by installments per
' year and rounded. Most routines then call a maturity routine and fill the survival-benefit box.
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Premium for plan 75, with a 50000 minimum, mode discounts of 3 (yearly) and 1.5
    ''' (half-yearly), a 5 percent monthly loading, and survival benefits shown as 60 percent of the
    ''' sum assured.
    ''' </summary>
    Private Sub CalPrm075()
        Dim Plan As String
        Dim PTerm, PPT, NBD, ModalFac As Integer
        Dim SA As Double
        Dim SpModalDiscRate, BasePrm, ADBRate As Double
        Dim PayFreq As String
        Plan = txtPlanCode.Text
        ' Term and PPT rely on implicit string-to-Integer conversion, so non-numeric combo text
        ' throws InvalidCastException here.
        PTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        PayFreq = ComboMode.Text

        NBD = 0
        If Plan = "75" Then
            ' The minimum is written back into the text box, so the SA read below and the
            ' survival-benefit figure at the end both see the raised value.
            If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
        End If
        SA = Val(txtSA.Text)
        BasePrm = 0
        If Plan = "75" Then
            ' Math.Round uses banker's rounding by default, so an NBD of 30.5 becomes 30 and 31.5
            ' becomes 32.
            NBD = Math.Round(Val(txtNBD.Text))

        End If

        ' FindTP_rate sets TPrate, the per-1000 rate the premium formula reads; calling it after
        ' the formula would use the previous plan's rate.
        FindTP_rate(Plan, PTerm, PPT, NBD)


        'Finding modal factor from the Pay frequency
        ModalFac = 0
        ' Only the first letter of the mode text is tested. If it matches none of these letters,
        ' ModalFac stays 0 and the Double division below gives Infinity or NaN rather than an
        ' exception.
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            ModalFac = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            ModalFac = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            ModalFac = 12
        End If


        SpModalDiscRate = 0

        ' A negative rate is a loading: only text starting with "Mon" gets -5, so quarterly,
        ' single, or an "M" mode not spelled "Mon" get no discount.
        If Plan = "75" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                SpModalDiscRate = 3
            ElseIf Not Mid(ComboMode.Text, 1, 1) = "H" Then
                If Not Mid(ComboMode.Text, 1, 3) = "Mon" Then SpModalDiscRate = 0 Else SpModalDiscRate = -5
            Else
                SpModalDiscRate = 1.5
            End If
        End If


        ADBRate = 0
        ' Rebate per 1000 by band: below 55000 none, 55000 to 100000 gives 1, above 100000 gives
        ' 2; the inner lower-bound test repeats the outer one.
        If SA >= 55000 Then
            If SA >= 55000 And SA <= 100000 Then ADBRate = 1 Else ADBRate = 2
        Else
            ADBRate = 0
        End If


        'Calculating the base Rate 
        BasePrm = ((TPrate - ((TPrate * SpModalDiscRate) / 100) - ADBRate) * SA) / 1000


        ' Worked example: TPrate 50, SA 80000, yearly gives (50 - 1.5 - 1) * 80 = 3800;
        ' half-yearly gives (50 - 0.75 - 1) * 80 = 3860 / 2 = 1930; monthly gives (50 + 2.5 - 1) *
        ' 80 = 4120 / 12, rounded to 343.
        BasePrm = Math.Round(BasePrm / ModalFac)


        ' The Double is converted implicitly to text, so an unrounded NaN or Infinity would appear
        ' as text.
        txtPrm.Text = BasePrm

        ' Runs after txtPrm is set, so the maturity routine sees the new premium and the possibly
        ' raised txtSA.
        Calmaturityamount075()


        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        LblSubsPrm.ForeColor = Color.White
        LblSubsPrm.Text = "+ Survival Benefits"
        ' Survival benefits are 60 percent of the adjusted sum assured, e.g. 80000 shows 48000.
        txtSubsPrm.Text = Math.Round(Val(txtSA.Text) * 0.6)

    End Sub

    ''' <summary>
    ''' Plan 820 follows the steps of CalPrm075 but has a 100000 minimum, discounts of 2 and 1, and
    ''' a rebate keyed on 200000.
    ''' </summary>
    Private Sub CalPrm820()
        Dim Plan As String
        Dim PTerm, PPT, NBD, ModalFac As Integer
        Dim SA As Double
        Dim SpModalDiscRate, BasePrm, ADBRate As Double
        Dim PayFreq As String
        Plan = txtPlanCode.Text
        PTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        PayFreq = ComboMode.Text

        NBD = 0
        If Plan = "820" Then
            ' This minimum is twice plan 75's, so the lowest premium here uses SA 100000.
            If Val(txtSA.Text) < 100000 Then txtSA.Text = "100000"
        End If
        SA = Val(txtSA.Text)
        BasePrm = 0
        If Plan = "820" Then
            NBD = Math.Round(Val(txtNBD.Text))

        End If

        FindTP_rate(Plan, PTerm, PPT, NBD)


        'Finding modal factor from the Pay frequency
        ModalFac = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            ModalFac = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            ModalFac = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            ModalFac = 12
        End If


        SpModalDiscRate = 0

        If Plan = "820" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                SpModalDiscRate = 2
            ElseIf Not Mid(ComboMode.Text, 1, 1) = "H" Then
                If Not Mid(ComboMode.Text, 1, 3) = "Mon" Then SpModalDiscRate = 0 Else SpModalDiscRate = -5
            Else
                SpModalDiscRate = 1
            End If
        End If


        ADBRate = 0
        ' A single-premium mode gets no rebate; this compares the full mode text "Single", not
        ' just its first letter.
        If PayFreq = "Single" Then
            ADBRate = 0
        ElseIf SA >= 200000 Then
            If SA >= 200000 And SA <= 495000 Then
                ADBRate = 2
            Else
                ADBRate = 3
            End If
        Else
            ADBRate = 0
        End If


        'Calculating the base Rate 
        BasePrm = ((TPrate - ((TPrate * SpModalDiscRate) / 100) - ADBRate) * SA) / 1000


        ' With the yearly 2 percent discount, TPrate 40 and SA 300000: (40 - 0.8 - 2) * 300 =
        ' 11160.
        BasePrm = Math.Round(BasePrm / ModalFac)


        txtPrm.Text = BasePrm

        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        LblSubsPrm.ForeColor = Color.White
        LblSubsPrm.Text = "+ Survival Benefits"
        txtSubsPrm.Text = Math.Round(Val(txtSA.Text) * 0.6)

    End Sub

    ''' <summary>
    ''' Plan 93 uses the same minimum, discounts, rebate bands, maturity routine and 60 percent
    ''' survival figure as plan 75.
    ''' </summary>
    Private Sub CalPrm093()
        Dim Plan As String
        Dim PTerm, PPT, NBD, ModalFac As Integer
        Dim SA As Double
        Dim SpModalDiscRate, BasePrm, ADBRate As Double
        Dim PayFreq As String
        Plan = txtPlanCode.Text
        PTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        PayFreq = ComboMode.Text

        NBD = 0
        If Plan = "93" Then
            If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
        End If
        SA = Val(txtSA.Text)
        BasePrm = 0
        If Plan = "93" Then
            NBD = Math.Round(Val(txtNBD.Text))

        End If

        FindTP_rate(Plan, PTerm, PPT, NBD)


        'Finding modal factor from the Pay frequency
        ModalFac = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            ModalFac = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            ModalFac = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            ModalFac = 12
        End If


        SpModalDiscRate = 0
        If Plan = "93" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                SpModalDiscRate = 3
            ElseIf Not Mid(ComboMode.Text, 1, 1) = "H" Then
                If Not Mid(ComboMode.Text, 1, 3) = "Mon" Then SpModalDiscRate = 0 Else SpModalDiscRate = -5
            Else
                SpModalDiscRate = 1.5
            End If
        End If
        ADBRate = 0
        If SA >= 55000 Then
            If SA >= 55000 And SA <= 100000 Then ADBRate = 1 Else ADBRate = 2
        Else
            ADBRate = 0
        End If

        'Calculating the base Rate 
        BasePrm = ((TPrate - ((TPrate * SpModalDiscRate) / 100) - ADBRate) * SA) / 1000


        BasePrm = Math.Round(BasePrm / ModalFac)


        txtPrm.Text = BasePrm

        Calmaturityamount075()
        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        LblSubsPrm.ForeColor = Color.White
        LblSubsPrm.Text = "+ Survival Benefits"
        txtSubsPrm.Text = Math.Round(Val(txtSA.Text) * 0.6)
    End Sub

    ''' <summary>
    ''' Plan 821 uses the same minimum, discounts and rebate bands as plan 820, and also calls
    ''' Calmaturityamount075 before filling the survival box.
    ''' </summary>
    Private Sub CalPrm821()
        Dim Plan As String
        Dim PTerm, PPT, NBD, ModalFac As Integer
        Dim SA As Double
        Dim SpModalDiscRate, BasePrm, ADBRate As Double
        Dim PayFreq As String
        Plan = txtPlanCode.Text
        PTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        PayFreq = ComboMode.Text

        NBD = 0
        If Plan = "821" Then
            If Val(txtSA.Text) < 100000 Then txtSA.Text = "100000"
        End If
        SA = Val(txtSA.Text)
        BasePrm = 0
        If Plan = "821" Then
            NBD = Math.Round(Val(txtNBD.Text))

        End If

        FindTP_rate(Plan, PTerm, PPT, NBD)


        'Finding modal factor from the Pay frequency
        ModalFac = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            ModalFac = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            ModalFac = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            ModalFac = 12
        End If


        SpModalDiscRate = 0

        If Plan = "821" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                SpModalDiscRate = 2
            ElseIf Not Mid(ComboMode.Text, 1, 1) = "H" Then
                If Not Mid(ComboMode.Text, 1, 3) = "Mon" Then SpModalDiscRate = 0 Else SpModalDiscRate = -5
            Else
                SpModalDiscRate = 1
            End If
        End If


        ADBRate = 0
        If PayFreq = "Single" Then
            ADBRate = 0
        ElseIf SA >= 200000 Then
            If SA >= 200000 And SA <= 495000 Then
                ADBRate = 2
            Else
                ADBRate = 3
            End If
        Else
            ADBRate = 0
        End If


        'Calculating the base Rate 
        BasePrm = ((TPrate - ((TPrate * SpModalDiscRate) / 100) - ADBRate) * SA) / 1000


        BasePrm = Math.Round(BasePrm / ModalFac)


        txtPrm.Text = BasePrm

        Calmaturityamount075()

        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        LblSubsPrm.ForeColor = Color.White
        LblSubsPrm.Text = "+ Survival Benefits"
        txtSubsPrm.Text = Math.Round(Val(txtSA.Text) * 0.6)
    End Sub

    ''' <summary>
    ''' Plan 102 has a sum-assured ceiling and takes a separate path for single premium, where the
    ''' rate is looked up for a one-year paying term and no mode discount or division applies.
    ''' </summary>
    Private Sub Calprm102()
        Dim Plan As String
        Dim PTerm, PPT, NBD, ModalFac As Integer
        Dim SA, MaxSA, SAPerMort As Double
        Dim SpModalDiscRate, BasePrm, ADBRate As Double
        Dim PayFreq As String
        Plan = txtPlanCode.Text
        PTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        PayFreq = ComboMode.Text

        NBD = 0
        If Plan = "102" Then
            If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
        End If

        ' The ceiling depends on txtLBD: 11 or more allows 5000000, anything lower, including an
        ' empty box (Val gives 0), allows 15000000.
        MaxSA = 0
        If Val(txtLBD.Text) >= 11 Then
            MaxSA = 5000000
        Else
            MaxSA = 15000000
        End If

        ' Clamping rewrites txtSA like the minimum does, so a request of 20000000 with LBD 5
        ' becomes 15000000.
        If Val(txtSA.Text) > MaxSA Then txtSA.Text = MaxSA

        SA = Val(txtSA.Text)
        BasePrm = 0
        ' Unlike the other plans, the value passed to FindTP_rate comes from txtLBD.
        If Plan = "102" Then NBD = Math.Round(Val(txtLBD.Text))

        ' A PPT of "01" or any mode starting with "S" is treated as single premium and goes to the
        ' Else branch.
        If Not (ComboPPT.Text = "01" Or Mid(PayFreq, 1, 1) = "S") Then
            FindTP_rate(Plan, PTerm, PPT, NBD)


            'Finding modal factor from the Pay frequency
            ModalFac = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                ModalFac = 1

            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                ModalFac = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                ModalFac = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                ModalFac = 12
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                ModalFac = 1
            End If


            SpModalDiscRate = 0
            ' This plan has no monthly loading: anything other than yearly or half-yearly gets 0.
            If Plan = "102" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    SpModalDiscRate = 3
                ElseIf Not Mid(ComboMode.Text, 1, 1) = "H" Then
                    SpModalDiscRate = 0
                Else
                    SpModalDiscRate = 1.5
                End If
            End If
            ADBRate = 0
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then ADBRate = 1 Else ADBRate = 2
            Else
                ADBRate = 0
            End If
            'Calculating the base Rate 
            BasePrm = ((TPrate - ((TPrate * SpModalDiscRate) / 100) - ADBRate) * SA) / 1000


            BasePrm = Math.Round(BasePrm / ModalFac)


            txtPrm.Text = BasePrm
            ' The regular branch hides the survival-benefit fields; the single-premium branch
            ' leaves them as they were.
            LblSubsPrm.Visible = False
            txtSubsPrm.Visible = False
            LblSubsPrm.ForeColor = Color.White

        Else
            ' PPT is forced to 1 so the single-premium rate is looked up whatever the PPT combo
            ' shows.
            FindTP_rate(Plan, PTerm, 1, NBD)
            SAPerMort = 0
            If SA >= 55000 Then
                If SA >= 55000 And SA <= 100000 Then SAPerMort = 1 Else SAPerMort = 2
            Else
                SAPerMort = 0
            End If
            ' The same rebate bands apply per 1000, e.g. TPrate 600, SA 80000 gives (600 - 1) * 80
            ' = 47920.
            BasePrm = ((TPrate - SAPerMort) * SA) / 1000
            BasePrm = Math.Round(BasePrm / 1)


            txtPrm.Text = Math.Round(BasePrm / 1)
        End If
    End Sub

    ''' <summary>
    ''' Plan 106 matches plan 75's minimum, discounts and rebate, but calls its own maturity routine
    ''' and shows survival benefits as the full sum assured.
    ''' </summary>
    Private Sub CalPrm106()
        Dim Plan As String
        Dim PTerm, PPT, NBD, ModalFac As Integer
        Dim SA As Double
        Dim SpModalDiscRate, BasePrm, ADBRate As Double
        Dim PayFreq As String
        Plan = txtPlanCode.Text
        PTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        PayFreq = ComboMode.Text

        NBD = 0
        If Plan = "106" Then
            If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
        End If
        SA = Val(txtSA.Text)
        BasePrm = 0
        If Plan = "106" Then
            NBD = Math.Round(Val(txtNBD.Text))

        End If

        FindTP_rate(Plan, PTerm, PPT, NBD)


        'Finding modal factor from the Pay frequency
        ModalFac = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            ModalFac = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            ModalFac = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            ModalFac = 12
        End If


        SpModalDiscRate = 0

        If Plan = "106" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                SpModalDiscRate = 3
            ElseIf Not Mid(ComboMode.Text, 1, 1) = "H" Then
                If Not Mid(ComboMode.Text, 1, 3) = "Mon" Then SpModalDiscRate = 0 Else SpModalDiscRate = -5
            Else
                SpModalDiscRate = 1.5
            End If
        End If


        ADBRate = 0
        If SA >= 55000 Then
            If SA >= 55000 And SA <= 100000 Then ADBRate = 1 Else ADBRate = 2
        Else
            ADBRate = 0
        End If


        'Calculating the base Rate 
        BasePrm = ((TPrate - ((TPrate * SpModalDiscRate) / 100) - ADBRate) * SA) / 1000


        BasePrm = Math.Round(BasePrm / ModalFac)


        txtPrm.Text = BasePrm

        Calmaturityamount106()


        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        LblSubsPrm.ForeColor = Color.White
        LblSubsPrm.Text = "+ Survival Benefits"
        ' Survival benefits equal the full adjusted sum assured here, e.g. 80000 shows 80000.
        txtSubsPrm.Text = Math.Round(Val(txtSA.Text))

    End Sub

    ''' <summary>
    ''' Plan 107 follows plan 106 exactly, apart from its own maturity routine.
    ''' </summary>
    Private Sub CalPrm107()
        Dim Plan As String
        Dim PTerm, PPT, NBD, ModalFac As Integer
        Dim SA As Double
        Dim SpModalDiscRate, BasePrm, ADBRate As Double
        Dim PayFreq As String
        Plan = txtPlanCode.Text
        PTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        PayFreq = ComboMode.Text

        NBD = 0
        If Plan = "107" Then
            If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
        End If
        SA = Val(txtSA.Text)
        BasePrm = 0
        If Plan = "107" Then
            NBD = Math.Round(Val(txtNBD.Text))

        End If

        FindTP_rate(Plan, PTerm, PPT, NBD)


        'Finding modal factor from the Pay frequency
        ModalFac = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            ModalFac = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            ModalFac = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            ModalFac = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            ModalFac = 12
        End If


        SpModalDiscRate = 0

        If Plan = "107" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                SpModalDiscRate = 3
            ElseIf Not Mid(ComboMode.Text, 1, 1) = "H" Then
                If Not Mid(ComboMode.Text, 1, 3) = "Mon" Then SpModalDiscRate = 0 Else SpModalDiscRate = -5
            Else
                SpModalDiscRate = 1.5
            End If
        End If


        ADBRate = 0
        If SA >= 55000 Then
            If SA >= 55000 And SA <= 100000 Then ADBRate = 1 Else ADBRate = 2
        Else
            ADBRate = 0
        End If


        'Calculating the base Rate 
        BasePrm = ((TPrate - ((TPrate * SpModalDiscRate) / 100) - ADBRate) * SA) / 1000


        BasePrm = Math.Round(BasePrm / ModalFac)


        txtPrm.Text = BasePrm

        Calmaturityamount107()


        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        LblSubsPrm.ForeColor = Color.White
        LblSubsPrm.Text = "+ Survival Benefits"
        ' As for plan 106, the survival figure is the whole sum assured after the minimum is
        ' applied.
        txtSubsPrm.Text = Math.Round(Val(txtSA.Text))

    End Sub

End Class
