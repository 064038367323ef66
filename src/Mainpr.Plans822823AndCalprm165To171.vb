' Computes premiums for several plans from the form's inputs and writes them to txtPrm and, for
' plans 822 and 823, to cells of D1. Each routine reads the plan code, policy term, premium term
' and mode from the form, then clamps and rounds txtSA and writes it back to the text box. Most of
' them then apply (rate − rate × trate / 100 − ADBCover) × SA / 1000 divided by the number of
' instalments; a positive trate is a rebate and a negative one a loading. The rate reaches the
' formula through the shared TPrate field, set by TPRateTables.TPratesNew, by FindTP_rate or by
' constants in CALPRM171. Calprm823 finishes by calling FILLGRID823, which re-reads the same
' inputs, while the plan 165 and 825 routines derive SA from a monthly premium and hand off to
' CalmatVal165 or CalmatVal825.
Imports System.Data.sqlite
Imports System.Math
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the first row of D1 for plan 822: cell (3,0) gets the annual premium TPrate × SA /
    ''' 1000 and cell (4,0) the half-yearly one, which carries a 2% loading; e.g. TPrate 50 and SA
    ''' 1,000,000 give 50,000 and 51 × 1,000 / 2 = 25,500.
    ''' </summary>
    Private Sub FILLGRID822()

        D1(2, 1).Value = 0 'NO OF YEAR FROM MATURITY...
        D1(0, 0).Value = True
        D1(2, 0).Value = txtSA.Text
        Dim Pterm As String
        Dim M_Mode As String
        Dim InsTerm As Integer
        Dim Ppt As Integer
        Dim BD As Integer
        Dim SA As Double
        Dim numOfInst As Integer
        Dim trate As Double
        Dim ADBCover As Double
        Dim Loadmode As String
        Dim Instamount As Double

        Dim Modal As Double
        Dim Benefit As Double
        Dim HostiF As String
        Dim Countstring As String
        Pterm = txtPlanCode.Text
        InsTerm = Val(ComboPolTerm.Text)
        Ppt = Val(ComboPPT.Text)
        M_Mode = ComboMode.Text
        BD = 0

        ' SA is clamped to 600,000–2,400,000 only when the plan code is 822; other codes go
        ' straight to the rounding.
        If Pterm = "822" Then
            If Val(txtSA.Text) < 600000 Then txtSA.Text = "600000"
            If Val(txtSA.Text) > 2400000 Then txtSA.Text = "2400000"
        End If

        ' Rounds down to a whole 100,000, e.g. 1,250,000 becomes 1,200,000; since both clamp
        ' bounds are multiples of 100,000, the result stays inside them.
        txtSA.Text = Val(txtSA.Text) - (Val(txtSA.Text) Mod 100000)
        SA = Val(txtSA.Text)
        Instamount = 0

        ' BD comes from txtNBD alone here, with no fallback to txtLBD as in Calprm165.
        BD = Val(txtNBD.Text)

        ' The result goes into the form-level TPrate, and every premium formula below reads that
        ' field.
        TPrate = TPRateTables.TPratesNew(Pterm, InsTerm, Ppt, BD)

        numOfInst = 0
        trate = 0
        ADBCover = 0

        numOfInst = 1
        trate = 0
        Modal = 0


        ' With trate 0, ADBCover 0 and one instalment, this is the plain annual premium TPrate ×
        ' SA / 1000.
        Instamount = ((TPrate - (TPrate) * trate / 100) - ADBCover) * SA / 1000
        Instamount = Instamount / (numOfInst)
        ' Math.Round without a mode rounds halves to even, so 25,500.5 becomes 25,500 and 25,501.5
        ' becomes 25,502.
        Instamount = System.Math.Round(Instamount)

        D1(3, 0).Value = Instamount
        numOfInst = 2
        ' A trate of -2 makes TPrate − TPrate × (−2) / 100 = 1.02 × TPrate, a 2% loading applied
        ' before the split into two instalments.
        trate = -2
        Modal = -2

        Instamount = ((TPrate - (TPrate) * trate / 100) - ADBCover) * SA / 1000
        Instamount = Instamount / (numOfInst)
        Instamount = System.Math.Round(Instamount)
        D1(4, 0).Value = Instamount
        D1(5, 0).Value = "0"

        D1(0, 1).Value = False

        D1(0, 2).Value = False

        D1(0, 3).Value = False

        D1(0, 4).Value = False

        ' Called once the row amounts and the (0,n) flags are set; it is called again after cell
        ' (8,0) is zeroed.
        dototals()
        numOfInst = 1
        trate = 0
        ADBCover = 0
        Modal = 0

        Instamount = ((TPrate - (TPrate) * trate / 100) - ADBCover) * SA / 1000
        Instamount = Instamount / (numOfInst)
        Instamount = System.Math.Round(Instamount)
        D1(8, 0).Value = 0

        dototals()

    End Sub

    ''' <summary>
    ''' Computes the plan 823 premium for the chosen mode into txtPrm and then refreshes D1 through
    ''' FILLGRID823; it does nothing unless both term boxes have text.
    ''' </summary>
    Private Sub Calprm823()

        Dim Pterm As String
        Dim M_Mode As String
        Dim InsTerm As Integer
        Dim Ppt As Integer
        Dim BD As Integer
        Dim SA As Double
        Dim numOfInst As Integer
        Dim trate As Double
        Dim PLevel As String
        Dim ADBCover As Double
        Dim Loadmode As String
        Dim Instamount As Double
        Dim Modal As Double
        Dim Benefit As Double

        If ComboPolTerm.Text <> "" Then
            If ComboPPT.Text <> "" Then

                Pterm = txtPlanCode.Text
                ' Unlike the Val calls in FILLGRID823, these assignments convert the combo text
                ' implicitly, so the text must be a plain number.
                InsTerm = ComboPolTerm.Text
                Ppt = ComboPPT.Text
                M_Mode = ComboMode.Text
                BD = 0

                ' Plan 823 limits SA to between 2,500,000 and 1,000,000,000 before rounding down
                ' to 100,000.
                If Pterm = "823" Then
                    If Val(txtSA.Text) < 2500000 Then txtSA.Text = "2500000"
                    If Val(txtSA.Text) > 1000000000 Then txtSA.Text = "1000000000"
                End If

                txtSA.Text = Val(txtSA.Text) - (Val(txtSA.Text) Mod 100000)
                SA = Val(txtSA.Text)
                Instamount = 0
                BD = Val(txtNBD.Text)
                PLevel = ""
                TPrate = TPRateTables.TPratesNew(Pterm, InsTerm, Ppt, BD)

                numOfInst = 0
                ' Only modes beginning with Y, S or H are mapped, and S counts as one instalment;
                ' the letters are compared case-sensitively.
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    numOfInst = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    numOfInst = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    numOfInst = 2
                End If

                ' txtPrm is read before it is overwritten at the end, so Modal is the premium left
                ' from the previous calculation times the instalment count; for mode S it is
                ' simply that earlier premium.
                Modal = Val(txtPrm.Text) * numOfInst
                trate = 0
                ' Half-yearly gets a 2% loading; yearly, S and any other mode get none.
                If Mid(ComboMode.Text, 1, 1) <> "Y" Then
                    If Mid(ComboMode.Text, 1, 1) = "H" Then
                        trate = -2
                    Else
                        trate = 0
                    End If

                Else
                    trate = 0
                End If
                ADBCover = 0
                ' A flat 1 per thousand is deducted only in mode S when that earlier premium
                ' reached 2,500,000; e.g. TPrate 50 with SA 2,500,000 gives (50 − 1) × 2,500 =
                ' 122,500.
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    If Modal >= 2500000 Then
                        ADBCover = 1
                    End If
                End If
                Instamount = ((TPrate - (TPrate) * trate / 100) - ADBCover) * SA / 1000
                Instamount = Instamount / (numOfInst)
                Instamount = System.Math.Round(Instamount)
                txtPrm.Text = Instamount

                ' Runs after txtSA has been clamped and rounded, so the grid works from the same
                ' SA as txtPrm.
                FILLGRID823()


            End If
        End If
    End Sub
    ''' <summary>
    ''' Same layout and formulas as FILLGRID822, but clamps SA to the plan 823 range before rounding
    ''' to 100,000.
    ''' </summary>
    Private Sub FILLGRID823()

        D1(2, 1).Value = 0 'NO OF YEAR FROM MATURITY...
        D1(0, 0).Value = True
        D1(2, 0).Value = txtSA.Text
        Dim Pterm As String
        Dim M_Mode As String
        Dim InsTerm As Integer
        Dim Ppt As Integer
        Dim BD As Integer
        Dim SA As Double
        Dim numOfInst As Integer
        Dim trate As Double
        Dim ADBCover As Double
        Dim Loadmode As String
        Dim Instamount As Double

        Dim Modal As Double
        Dim Benefit As Double
        Dim HostiF As String
        Dim Countstring As String
        Pterm = txtPlanCode.Text
        InsTerm = Val(ComboPolTerm.Text)
        Ppt = Val(ComboPPT.Text)
        M_Mode = ComboMode.Text
        BD = 0

        If Pterm = "823" Then
            If Val(txtSA.Text) < 2500000 Then txtSA.Text = "2500000"
            If Val(txtSA.Text) > 1000000000 Then txtSA.Text = "1000000000"
        End If

        ' e.g. 2,549,999 has a remainder of 49,999 and becomes 2,500,000.
        txtSA.Text = Val(txtSA.Text) - (Val(txtSA.Text) Mod 100000)
        SA = Val(txtSA.Text)
        Instamount = 0

        BD = Val(txtNBD.Text)

        TPrate = TPRateTables.TPratesNew(Pterm, InsTerm, Ppt, BD)

        numOfInst = 0
        trate = 0
        ADBCover = 0

        numOfInst = 1
        trate = 0
        Modal = 0


        Instamount = ((TPrate - (TPrate) * trate / 100) - ADBCover) * SA / 1000
        Instamount = Instamount / (numOfInst)
        Instamount = System.Math.Round(Instamount)

        D1(3, 0).Value = Instamount
        numOfInst = 2
        trate = -2
        Modal = -2

        ' Cell (4,0) always shows half of 1.02 × the annual premium, whatever mode ComboMode
        ' holds.
        Instamount = ((TPrate - (TPrate) * trate / 100) - ADBCover) * SA / 1000
        Instamount = Instamount / (numOfInst)
        Instamount = System.Math.Round(Instamount)
        D1(4, 0).Value = Instamount
        D1(5, 0).Value = "0"

        D1(0, 1).Value = False

        D1(0, 2).Value = False

        D1(0, 3).Value = False

        D1(0, 4).Value = False

        dototals()
        numOfInst = 1
        trate = 0
        ADBCover = 0
        Modal = 0

        Instamount = ((TPrate - (TPrate) * trate / 100) - ADBCover) * SA / 1000
        Instamount = Instamount / (numOfInst)
        Instamount = System.Math.Round(Instamount)
        D1(8, 0).Value = 0

        dototals()

    End Sub
    ''' <summary>
    ''' Works from a monthly premium typed into txtBonusRate rather than from a rate table: SA is
    ''' set to 250 times that amount, the modal premium is derived from it, and CalmatVal165 then
    ''' runs on the policy term.
    ''' </summary>
    Private Sub Calprm165()
        If ComboPolTerm.Text <> "" Then
            If ComboPPT.Text <> "" Then
                Dim Pterm As String
                Dim M_Mode As String
                Dim InsTerm As Integer
                Dim Ppt As Integer
                Dim BD As Integer
                Dim PREMIUM As Double
                Dim PLevel As String
                Dim Loadmode As String

                Pterm = txtPlanCode.Text
                InsTerm = ComboPolTerm.Text
                Ppt = ComboPPT.Text
                M_Mode = ComboMode.Text
                BD = 0

                ' Uses txtNBD when it is 19 or more and falls back to txtLBD otherwise; e.g. NBD
                ' 18 with LBD 17 gives BD 17.
                If Val(txtNBD.Text) >= 19 Then BD = Val(txtNBD.Text) Else BD = Val(txtLBD.Text)
                PREMIUM = 0
                ' The minimum monthly premium is 400 from BD 50 up and 250 below that.
                If BD >= 50 Then PREMIUM = 400 Else PREMIUM = 250
                If Val(txtBonusRate.Text) >= PREMIUM Then
                    ' Rounds down to a multiple of 50 after the minimum check; both minimums are
                    ' multiples of 50, so an amount that passed cannot fall below them, e.g. 260
                    ' becomes 250.
                    If Val(txtBonusRate.Text) Mod 50 > 0 Then MsgBox("Monthly Premium needs to be multiple of 50.Made as such.", MsgBoxStyle.Information, m.strCompany) : txtBonusRate.Text = Val(txtBonusRate.Text) - (Val(txtBonusRate.Text) Mod 50)
                    Dim MPrate As Double
                    ' SA is 250 times the monthly premium, e.g. 1,000 gives 250,000.
                    txtSA.Text = Val(txtBonusRate.Text) * 250
                    MPrate = 0
                    ' Yearly is 12 months less 2% (1,000 gives 11,760), half-yearly is 12 months
                    ' less 1% halved (5,940), and quarterly is a quarter of 12 months; the letter
                    ' is upper-cased first, and any other letter leaves txtPrm unchanged.
                    If UCase(Mid(ComboMode.Text, 1, 1)) = "Y" Then
                        MPrate = 2
                        txtPrm.Text = Val(txtBonusRate.Text) * 12 * 0.98
                    ElseIf UCase(Mid(ComboMode.Text, 1, 1)) = "H" Then
                        MPrate = 1
                        txtPrm.Text = Val(txtBonusRate.Text) * 12 * 0.99 / 2
                    ElseIf UCase(Mid(ComboMode.Text, 1, 1)) = "Q" Then
                        txtPrm.Text = Val(txtBonusRate.Text) * 12 / 4
                    ElseIf UCase(Mid(ComboMode.Text, 1, 1)) = "M" Then
                        txtPrm.Text = Val(txtBonusRate.Text) * 12 / 12
                    End If

                    CalmatVal165(Val(ComboPolTerm.Text))

                Else
                    ' Only the message is shown; SA, txtPrm and the maturity values are not
                    ' recalculated.
                    MsgBox("Minimum Monthly Premium needs to be " & PREMIUM, MsgBoxStyle.Information, m.strCompany)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as Calprm165, but the minimum monthly premium is 400 at any age and
    ''' the last step is CalmatVal825.
    ''' </summary>
    Private Sub Calprm825()
        If ComboPolTerm.Text <> "" Then
            If ComboPPT.Text <> "" Then
                Dim Pterm As String
                Dim M_Mode As String
                Dim InsTerm As Integer
                Dim Ppt As Integer
                Dim BD As Integer
                Dim PREMIUM As Double
                Dim PLevel As String
                Dim Loadmode As String

                Pterm = txtPlanCode.Text
                InsTerm = ComboPolTerm.Text
                Ppt = ComboPPT.Text
                M_Mode = ComboMode.Text
                BD = 0

                If Val(txtNBD.Text) >= 19 Then BD = Val(txtNBD.Text) Else BD = Val(txtLBD.Text)
                PREMIUM = 0
                ' Both branches give 400, so BD has no effect on the minimum here.
                If BD >= 50 Then PREMIUM = 400 Else PREMIUM = 400
                If Val(txtBonusRate.Text) >= PREMIUM Then
                    If Val(txtBonusRate.Text) Mod 50 > 0 Then MsgBox("Monthly Premium needs to be multiple of 50.Made as such.", MsgBoxStyle.Information, m.strCompany) : txtBonusRate.Text = Val(txtBonusRate.Text) - (Val(txtBonusRate.Text) Mod 50)
                    Dim MPrate As Double
                    txtSA.Text = Val(txtBonusRate.Text) * 250
                    MPrate = 0
                    If UCase(Mid(ComboMode.Text, 1, 1)) = "Y" Then
                        MPrate = 2
                        txtPrm.Text = Val(txtBonusRate.Text) * 12 * 0.98
                    ElseIf UCase(Mid(ComboMode.Text, 1, 1)) = "H" Then
                        MPrate = 1
                        txtPrm.Text = Val(txtBonusRate.Text) * 12 * 0.99 / 2
                    ElseIf UCase(Mid(ComboMode.Text, 1, 1)) = "Q" Then
                        txtPrm.Text = Val(txtBonusRate.Text) * 12 / 4
                    ElseIf UCase(Mid(ComboMode.Text, 1, 1)) = "M" Then
                        txtPrm.Text = Val(txtBonusRate.Text) * 12 / 12
                    End If

                    CalmatVal825(Val(ComboPolTerm.Text))

                Else
                    MsgBox("Minimum Monthly Premium needs to be " & PREMIUM, MsgBoxStyle.Information, m.strCompany)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Computes the plan 167 premium into txtPrm from the rate that FindTP_rate supplies, a mode
    ''' rebate or loading, and a flat deduction for large SA.
    ''' </summary>
    Private Sub Calprm167()
        Dim Pterm As String
        Dim M_Mode As String
        Dim InsTerm As Integer
        Dim Ppt As Integer
        Dim BD As Integer
        Dim SA As Double
        Dim numOfInst As Integer
        Dim trate As Double
        Dim PLevel As String
        Dim ADBCover As Double
        Dim Loadmode As String
        Dim Instamount As Double
        Dim Modal As Double
        Dim Benefit As Double

        Pterm = txtPlanCode.Text
        InsTerm = ComboPolTerm.Text
        Ppt = ComboPPT.Text
        M_Mode = ComboMode.Text
        BD = 0

        If Pterm = "167" Then
            ' Rounding comes before the minimum check, so 950,000 first becomes 900,000 and is
            ' then raised to 1,000,000 with a message.
            If Val(txtSA.Text) Mod 100000 > 0 Then txtSA.Text = Val(txtSA.Text) - (Val(txtSA.Text) Mod 100000)
            If Val(txtSA.Text) < 1000000 Then txtSA.Text = "1000000" : MsgBox("SA changed to 10,00,000 which is minimum for this plan.", MsgBoxStyle.Information, m.strCompany)
        End If
        SA = Val(txtSA.Text)
        Instamount = 0
        ' BD is taken from txtNBD only for plan 167; any other code passes 0.
        If Pterm = "167" Then BD = Val(txtNBD.Text)

        ' The rate comes from FindTP_rate here rather than from TPRateTables.TPratesNew, and the
        ' formula below reads the form-level TPrate.
        FindTP_rate(Pterm, InsTerm, Ppt, BD)

        numOfInst = 0
        ' Y gives 1 instalment, H 2, Q 4 and M 12; the letter is compared case-sensitively, and
        ' any other letter leaves 0.
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            numOfInst = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            numOfInst = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            numOfInst = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            numOfInst = 12
        End If
        trate = 0
        ' Yearly gets a 2% rebate, half-yearly 1%, modes starting with "Mon" a 5% loading, and
        ' everything else, quarterly included, nothing.
        If Pterm = "167" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                trate = 2
            ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    trate = -5
                Else
                    trate = 0
                End If
            Else
                trate = 1
            End If
        End If
        ADBCover = 0
        ' 0.5 per thousand is deducted only when SA exceeds 5,000,000; exactly 5,000,000 gets no
        ' deduction.
        If SA > 5000000 Then ADBCover = 0.5

        ' e.g. TPrate 40 and SA 1,000,000 give a yearly (40 − 0.8) × 1,000 = 39,200 and a monthly
        ' (40 + 2) × 1,000 / 12 = 3,500.
        Instamount = ((TPrate - (TPrate) * trate / 100) - ADBCover) * SA / 1000
        Instamount = Instamount / (numOfInst)
        Instamount = System.Math.Round(Instamount)
        txtPrm.Text = Instamount
    End Sub

    ''' <summary>
    ''' Uses the Calprm167 scheme for plan 168, with SA in steps of 5,000, a 50,000 minimum raised
    ''' without a message, mode S counted as one instalment, and a 2 per thousand deduction above
    ''' 100,000.
    ''' </summary>
    Private Sub Calprm168()
        Dim Pterm As String
        Dim M_Mode As String
        Dim InsTerm As Integer
        Dim Ppt As Integer
        Dim BD As Integer
        Dim SA As Double
        Dim numOfInst As Integer
        Dim trate As Double
        Dim PLevel As String
        Dim ADBCover As Double
        Dim Loadmode As String
        Dim Instamount As Double
        Dim Modal As Double
        Dim Benefit As Double

        Pterm = txtPlanCode.Text
        InsTerm = ComboPolTerm.Text
        Ppt = ComboPPT.Text
        M_Mode = ComboMode.Text
        BD = 0

        If Pterm = "168" Then
            ' e.g. 72,300 becomes 70,000, while 45,000 passes the rounding and is then raised to
            ' 50,000.
            If Val(txtSA.Text) Mod 5000 > 0 Then txtSA.Text = Val(txtSA.Text) - (Val(txtSA.Text) Mod 5000)
            If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
        End If
        SA = Val(txtSA.Text)
        Instamount = 0
        If Pterm = "168" Then BD = Val(txtNBD.Text)

        FindTP_rate(Pterm, InsTerm, Ppt, BD)

        numOfInst = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Or Mid(ComboMode.Text, 1, 1) = "S" Then
            numOfInst = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            numOfInst = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            numOfInst = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            numOfInst = 12
        End If

        trate = 0
        If Pterm = "168" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                trate = 2
            ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    trate = -5
                Else
                    trate = 0
                End If
            Else
                trate = 1
            End If
        End If
        ADBCover = 0
        ' e.g. SA 150,000 and TPrate 60 give a yearly (60 − 1.2 − 2) × 150 = 8,520; at exactly
        ' 100,000 there is no deduction.
        If SA > 100000 Then ADBCover = 2 Else ADBCover = 0
        Instamount = ((TPrate - (TPrate) * trate / 100) - ADBCover) * SA / 1000
        Instamount = Instamount / (numOfInst)
        Instamount = System.Math.Round(Instamount)
        txtPrm.Text = Instamount
    End Sub

    ''' <summary>
    ''' Validates the inputs and computes a single premium with a size rebate, using a rate fixed by
    ''' term: 995 for 5 years and 976 for 10. The loop runs at most twice; for a 10-year term the
    ''' first pass only validates, and the second pass skips validation and reuses the SA from the
    ''' first.
    ''' </summary>
    Private Sub CALPRM171()
        Dim T As Boolean, T1 As Boolean, T2 As Boolean
        Dim BasicSA As Double
        Dim Pterm As String
        Dim InsTerm As Integer
        Dim Ppt As Integer
        Dim M_Mode As String
        Dim BD As Integer
        Dim SA As Double
        Dim PREMIUM As Double
        Dim Rebate As Double
        ' T marks the second pass, T1 a valid 10-year term and T2 a term that is neither 5 nor 10.
        T = False
        T1 = False
        T2 = False
        Do
            ' A blank term or SA shows a message and leaves T1 False, so the loop exits at the
            ' bottom without a premium.
            If T = False AndAlso ComboPolTerm.Text = "" Then
                MsgBox("Policy Term Blank", MsgBoxStyle.Information, m.strCompany)
                ComboPolTerm.Focus()
            Else
                If T = False Then
                    If ComboPPT.Text = "" Then
                        MsgBox("Premium Term Blank", MsgBoxStyle.Information, m.strCompany)
                        ' A blank premium term is set to 01 instead of stopping the calculation.
                        ComboPPT.Text = "01"
                    End If
                End If

                If T = False AndAlso txtSA.Text = "" Then
                    MsgBox("Pl. enter Sum Assured", MsgBoxStyle.Information, m.strCompany)
                    txtSA.Focus()
                Else
                    If T = False Then
                        ' The minimum of 25,000 is itself a multiple of 5,000, so the rounding
                        ' that follows cannot take SA below it; e.g. 37,400 becomes 35,000.
                        If Val(txtSA.Text) < 25000 Then txtSA.Text = "25000"
                        If Val(txtSA.Text) Mod 5000 <> 0 Then txtSA.Text = Val(txtSA.Text) - (Val(txtSA.Text) Mod 5000)

                        Pterm = txtPlanCode.Text
                        InsTerm = ComboPolTerm.Text : Ppt = ComboPPT.Text
                        M_Mode = ComboMode.Text
                        BD = 0

                        SA = Val(txtSA.Text)
                        If Val(txtNBD.Text) >= 19 Then BD = Val(txtNBD.Text) Else BD = Val(txtLBD.Text)
                        M_Mode = "Single"
                        PREMIUM = 0
                        If InsTerm <> 5 Then
                            T1 = (InsTerm = 10)
                            If Not T1 Then
                                MsgBox("Polterm Wrong", MsgBoxStyle.Information, m.strCompany)
                                T2 = True
                            End If
                        Else
                            TPrate = 995
                        End If
                    End If

                    ' Reached on the first pass for a 5-year term, where T1 and T2 are both False,
                    ' and on the second pass; a wrong term has set T2, so the calculation is
                    ' skipped.
                    If T = True OrElse T1 = False Then
                        If T = True OrElse T2 = False Then
                            T = False
                            Rebate = 0
                            ' e.g. a 5-year term with SA 100,000 gives 99,500, a rebate of 495 and
                            ' 99,005; a 10-year term with SA 200,000 gives 195,200, a rebate of
                            ' 1,428 + 500 and 193,272.
                            PREMIUM = TPrate * SA / 1000
                            If PREMIUM > 50000 And PREMIUM < 100001 Then
                                Rebate = (PREMIUM - 50000) * 0.01
                            ElseIf PREMIUM > 100000 Then
                                Rebate = (PREMIUM - 100000) * 0.015 + 500
                            End If
                            txtPrm.Text = System.Math.Round(PREMIUM - Rebate)

                            loyaltyPercentage.Text = "%0 SA"
                            loyaltyPercentage.Visible = True
                        End If
                    End If
                End If
            End If

            ' Every path except a first-pass valid 10-year term leaves here; on the second pass T1
            ' is already False.
            If T1 = False Then
                T2 = False
                Exit Do
            End If
            T1 = False
            ' Sets the 10-year rate in the shared TPrate before the second pass computes the
            ' premium.
            TPrate = 976
            T = True
        Loop While T

    End Sub

End Class
