' Works out premium, sum assured, maturity amount and IRR figures on the Mainpr form for the 811,
' 812 and 913 calculations, writing results to form boxes and to D1 cells. calAllValues811
' validates the premium against its payment mode and turns it into a yearly premium. It then
' carries a fund value forward year by year, taking off loyalty, mortality, bonus and fund
' charges. calAllValues913fromMatSA works the other way, deriving the premium from a wanted
' maturity amount through the TPrate913 table. Results pass through form-level values (MR811, IRR,
' TPrate913), so each helper call (calmortcharge811, CalIRR, CalIRR_SP) must run before its result
' is read.
Imports System.Data.SQLite

Partial Public Class Mainpr
    Inherits Form

    ''' <summary>
    ''' Validation and projection run as one pass that may repeat: three nested loops re-enter from
    ''' the top, and the flags below decide which steps a later pass skips. The Y, H and Q modes
    ''' finish in one pass; M needs three passes, to set 12 installments, to store the premium and
    ''' then to project.
    ''' </summary>
    Private Sub calAllValues811()

        Dim PayPrem As Double
        ' Set on the third pass for monthly mode; it makes the validation steps fall through so
        ' the projection runs once with InstPerYear already 12, and it is cleared as the
        ' projection starts.
        Dim goToCompute As Boolean = False
        ' Set for monthly mode so the next inner-loop pass skips validation and goes straight to
        ' computing PayPrem; cleared as soon as that pass reaches it.
        Dim gotoRetPrm As Boolean = False
        Dim errBlock As Boolean
        ' Set only when monthly mode has no premium entered, so the range hint shows first and the
        ' next pass shows the prompt to enter a premium.
        Dim notValid As Boolean = False
        ' vfl1 marks that the monthly premium was stored on the gotoRetPrm pass, vfl2 that monthly
        ' mode was recognised during validation, and vfl3 that monthly mode had an empty premium;
        ' each steers the tail section instead of raising an error.
        Dim vfl1 As Boolean = False
        Dim vfl2 As Boolean = False
        ' True when an in-range premium for that mode is not a whole multiple of its step; the
        ' tail shows the matching message and clears the flag.
        Dim yly As Boolean = False
        Dim hly As Boolean = False
        Dim qly As Boolean = False
        Dim mly As Boolean = False
        Dim vfl3 As Boolean = False

        errBlock = False
        ' Cells (0,1) to (0,4) are cleared on every call; (0,0) is set True only once a premium
        ' passes validation.
        D1.Item(0, 1).Value = False
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False
        btnAboutLA.Visible = False
        ComboFundType.Visible = True
        lblFundType.Visible = True
        Dim InstPerYear As Integer = 0

        Dim MortChg As Double
        Dim SumAtRisk As Double
        Dim TotalCharges As Double
        Dim ProjectedFundValue As Double
        Dim NetAmount As Double
        Dim BonusAddition As Double
        Dim ChgAtR14 As Double
        Dim fundvalue As Double
        Dim OFM As Double
        Dim AddComputed As Double
        Dim FCR As Double
        Dim FundChargeAmount As Double
        Dim PCA As Double
        Dim FundType As String
        Dim PowYrs As Integer
        ' Outermost loop repeats while goToCompute, middle while notValid, inner while gotoRetPrm;
        ' a path that sets none of them falls through to the tail and leaves by Exit Sub.
        Do
            Do
                Do
                    ' An empty mode is accepted only when a re-entry flag is set; otherwise the
                    ' mode prompt shows and the tail exits.
                    If gotoRetPrm OrElse notValid OrElse goToCompute OrElse Not ComboMode.Text = "" Then
                        If Not gotoRetPrm Then
                            If Not notValid Then
                                If Not goToCompute Then
                                    ' With no premium, a range hint for the mode shows first; for
                                    ' M the hint waits for the tail through vfl3, and any other
                                    ' unknown mode sets errBlock.
                                    If txtPrm.Text = "" Then
                                        If Mid(ComboMode.Text, 1, 1) = "Y" Then
                                            MsgBox("Yly Premium range: 15,000 - 1,00,000 multiple of 1000.", MsgBoxStyle.OkOnly)
                                        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                                            MsgBox("Hly Premium range: 10,000 - 50,000 multiple of 1000.", MsgBoxStyle.OkOnly)
                                        ElseIf Not Mid(ComboMode.Text, 1, 1) = "Q" Then
                                            vfl3 = Mid(ComboMode.Text, 1, 1) = "M"
                                            If Not vfl3 Then
                                                MsgBox("Incorrect Mode", MsgBoxStyle.OkOnly)
                                                errBlock = True
                                            End If
                                        Else
                                            MsgBox("Qly Premium range: 5,000 - 25,000  multiple of 1000.", MsgBoxStyle.OkOnly)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        ' Skipped for M with an empty premium, so control reaches the tail, where
                        ' vfl3 brings up the monthly hint.
                        If gotoRetPrm OrElse notValid OrElse goToCompute OrElse Not vfl3 Then
                            If gotoRetPrm OrElse notValid OrElse goToCompute OrElse Not errBlock Then
                                If Not gotoRetPrm Then
                                    ' Clears notValid on its re-entry pass so the middle loop
                                    ' doesn't run a third time.
                                    If notValid OrElse Not goToCompute Then notValid = False
                                End If
                                ' Re-entry passes bypass both the empty and IsNumeric checks
                                ' because the premium was already checked.
                                If Not gotoRetPrm AndAlso Not goToCompute AndAlso txtPrm.Text = "" Then
                                    MsgBox("Please enter Premium Amount", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany)
                                ElseIf gotoRetPrm OrElse goToCompute OrElse IsNumeric(txtPrm.Text) Then
                                    If Not gotoRetPrm Then
                                        If Not goToCompute Then
                                            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                                                ' Limits are inclusive. IsNumeric has already
                                                ' passed, so CDbl reads the whole entry.
                                                If CDbl(txtPrm.Text) < 15000 Or CDbl(txtPrm.Text) > 100000 Then
                                                    MsgBox("Yly Premium not in the range of 15000-100000", MsgBoxStyle.OkOnly) : errBlock = True
                                                Else
                                                    ' Mod works on the Double: 15500 leaves 500, so yly
                                                    ' is True and the premium is refused; 16000 leaves 0
                                                    ' and passes.
                                                    yly = ((CDbl(txtPrm.Text) Mod 1000) > 0)
                                                End If
                                            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                                                If CDbl(txtPrm.Text) < 10000 Or CDbl(txtPrm.Text) > 50000 Then
                                                    MsgBox("Hly Premium not in the range of 10000-50000", MsgBoxStyle.OkOnly) : errBlock = True
                                                Else
                                                    hly = ((CDbl(txtPrm.Text) Mod 1000) > 0)
                                                End If
                                            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                                                If CDbl(txtPrm.Text) < 5000 Or CDbl(txtPrm.Text) > 25000 Then
                                                    MsgBox("Qly Premium not in the range of 5000-25000", MsgBoxStyle.OkOnly) : errBlock = True
                                                Else
                                                    qly = ((CDbl(txtPrm.Text) Mod 1000) > 0)
                                                End If
                                            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                                                If CDbl(txtPrm.Text) < 2000 Or CDbl(txtPrm.Text) > 8000 Then
                                                    MsgBox("Mly Premium not in the range of 2000-8000", MsgBoxStyle.OkOnly) : errBlock = True
                                                Else
                                                    ' Monthly steps are 250: 2250 passes, 2100 leaves
                                                    ' 100 and sets mly.
                                                    mly = ((CDbl(txtPrm.Text) Mod 250) > 0)
                                                End If
                                            End If
                                        End If
                                    End If
                                    If gotoRetPrm OrElse Not yly Then
                                        If gotoRetPrm OrElse Not hly Then
                                            If gotoRetPrm OrElse Not qly Then
                                                If gotoRetPrm OrElse Not mly Then
                                                    ' An out-of-range premium left errBlock True, so
                                                    ' nothing below runs and the tail exits.
                                                    If gotoRetPrm OrElse goToCompute OrElse Not errBlock Then
                                                        If Not gotoRetPrm Then
                                                            If Not goToCompute Then
                                                                ' Y, H and Q set 1, 2 and 4 installments here; M
                                                                ' only sets vfl2, and the tail sets 12 before
                                                                ' looping back.
                                                                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                                                                    InstPerYear = 1
                                                                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                                                                    InstPerYear = 2
                                                                ElseIf Not Mid(ComboMode.Text, 1, 1) = "Q" Then
                                                                    vfl2 = Mid(ComboMode.Text, 1, 1) = "M"
                                                                    If Not vfl2 Then
                                                                        MsgBox("Mode incorrect", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany) : errBlock = True
                                                                    End If
                                                                Else : InstPerYear = 4 : End If
                                                            End If
                                                        End If
                                                        If gotoRetPrm OrElse Not vfl2 Then
                                                            If gotoRetPrm OrElse goToCompute OrElse Not errBlock Then
                                                                ' Runs on the first pass for Y, H and Q and on the
                                                                ' gotoRetPrm pass for M, but not on the goToCompute
                                                                ' pass, so PayPrem keeps its monthly value.
                                                                If gotoRetPrm OrElse Not goToCompute Then
                                                                    gotoRetPrm = False
                                                                    ' PayPrem is the yearly premium: 2500 monthly gives
                                                                    ' 30000.
                                                                    PayPrem = CDbl(txtPrm.Text) * InstPerYear

                                                                    ' Sum assured is ten times the yearly premium, so
                                                                    ' 30000 gives 300000.
                                                                    txtSA.Text = PayPrem * 10
                                                                    D1.Item(0, 0).Value = True
                                                                    D1.Item(2, 0).Value = txtSA.Text
                                                                    D1.Item(7, 0).Value = 0
                                                                    D1.Item(8, 0).Value = 0
                                                                    ' The installment premium goes to column 3, 4 or 5
                                                                    ' by mode; for M it is written to column 6 only
                                                                    ' after the loops.
                                                                    If Mid(ComboMode.Text, 1, 1) = "Y" Then
                                                                        D1.Item(3, 0).Value = txtPrm.Text
                                                                    ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                                                                        D1.Item(4, 0).Value = txtPrm.Text
                                                                    ElseIf Not Mid(ComboMode.Text, 1, 1) = "Q" Then
                                                                        ' For M, vfl1 stops the projection here; the tail
                                                                        ' then leaves the inner and middle loops, stores the
                                                                        ' premium and sets goToCompute so the next outer
                                                                        ' pass projects.
                                                                        vfl1 = Mid(ComboMode.Text, 1, 1) = "M"
                                                                        If Not vfl1 Then
                                                                            MsgBox("Mode incorrect", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany) : errBlock = True
                                                                        End If
                                                                    Else : D1.Item(5, 0).Value = txtPrm.Text
                                                                    End If
                                                                End If
                                                                If Not vfl1 Then
                                                                    If goToCompute OrElse Not errBlock Then
                                                                        '---LA---
                                                                        goToCompute = False
                                                                        ' dototals runs before the growth-rate and fund-type
                                                                        ' checks, so it runs even when those checks then
                                                                        ' stop the projection.
                                                                        dototals()
                                                                        cbLA.CheckState = CheckState.Checked : cbLA.Enabled = True
                                                                        txtLArate.Enabled = True : cbLA.Text = "Fund Growth Rt."
                                                                        ' A missing or non-numeric rate only shows a message
                                                                        ' and moves focus; no projection runs and the tail
                                                                        ' exits.
                                                                        If txtLArate.Text = "" Then
                                                                            MsgBox("Pl. Enter Projected Growth rate of Fund.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany) : txtLArate.Focus()
                                                                        ElseIf Not IsNumeric(txtLArate.Text) Then
                                                                            MsgBox("Projected growth rate not valid.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany) : txtLArate.Focus()
                                                                        '---end of LA ---
                                                                        ElseIf Not ComboFundType.Text = "" Then
                                                                            btnWithdrawals.Visible = False
                                                                            Dim Mm As Integer = 0
                                                                            Dim Age As Integer = 0
                                                                            Dim modal As String = ""
                                                                            Dim DOB As Integer = 0
                                                                            Dim SumAsu As Double = 0
                                                                            ' The projection uses the yearly premium PayPrem for
                                                                            ' every policy year.
                                                                            Dim PremCoAnnu As Double = PayPrem
                                                                            Dim BonusRate As Double = 0
                                                                            Dim PaymentOnDeath As Double = 0
                                                                            Dim LoyAddnNYU As Double = 0
                                                                            MortChg = 0
                                                                            SumAtRisk = 0
                                                                            TotalCharges = 0
                                                                            ProjectedFundValue = 0
                                                                            NetAmount = 0
                                                                            BonusAddition = 0
                                                                            ChgAtR14 = 0
                                                                            fundvalue = 0
                                                                            OFM = 0
                                                                            AddComputed = 0
                                                                            FundType = ""
                                                                            FCR = 0
                                                                            FundChargeAmount = 0
                                                                            PCA = 0
                                                                            ProjectedFundValue = 0
                                                                            ' One pass per policy year; a term that Val reads as
                                                                            ' 0 skips the loop and leaves NetAmount 0 as the
                                                                            ' maturity amount.
                                                                            While Mm < Val(ComboPolTerm.Text)
                                                                                Mm += 1
                                                                                modal = Mid(ComboMode.Text, 1, 1)
                                                                                Age = Val(txtEntryAge.Text) + (Mm - 1)
                                                                                DOB = Val(Mid(txtDOC.Text, 7, 4)) + (Mm - 1)
                                                                                SumAsu = Val(txtSA.Text)
                                                                                BonusRate = Val(txtLArate.Text)
                                                                                PaymentOnDeath = 0
                                                                                ' Year 1 takes 7.5% of the yearly premium, years 2
                                                                                ' to 5 take 5%, later years 3%; at 30000 that is
                                                                                ' 2250, then 1500, then 900.
                                                                                If Mm = 1 Then
                                                                                    LoyAddnNYU = PremCoAnnu * 7.5 / 100
                                                                                ElseIf Mm = 2 Then
                                                                                    LoyAddnNYU = PremCoAnnu * 5 / 100  '5%
                                                                                ElseIf Mm = 3 Then
                                                                                    LoyAddnNYU = PremCoAnnu * 5 / 100
                                                                                ElseIf Not Mm = 4 Then
                                                                                    If Not Mm = 5 Then
                                                                                        LoyAddnNYU = PremCoAnnu * 3 / 100
                                                                                    Else
                                                                                        LoyAddnNYU = PremCoAnnu * 5 / 100
                                                                                    End If
                                                                                Else
                                                                                    LoyAddnNYU = PremCoAnnu * 5 / 100
                                                                                End If
                                                                                LoyAddnNYU = Math.Round(LoyAddnNYU + 0.0#)
                                                                                ' calmortcharge811 leaves its rate in MR811, so it
                                                                                ' must run before MR811 is read for this year's age.
                                                                                calmortcharge811(Age) 'result in MR811
                                                                                MortChg = MR811
                                                                                ' Premiums still to come: term 10, year 3 and yearly
                                                                                ' 30000 give 7 × 30000 = 210000.
                                                                                PCA = (Val(ComboPolTerm.Text) - Mm) * PremCoAnnu
                                                                                ' Uses last year's closing fund value, which is 0 in
                                                                                ' year 1; a fund above sum assured plus future
                                                                                ' premiums gives no cover charge.
                                                                                SumAtRisk = SumAsu - ProjectedFundValue + PCA
                                                                                If SumAtRisk < 0 Then SumAtRisk = 0
                                                                                ' The rate applies per 1000 at risk and the result
                                                                                ' is raised by 14% and rounded: 300000 at a rate of
                                                                                ' 2 gives 600, then 684.
                                                                                TotalCharges = (SumAtRisk * MortChg) / 1000
                                                                                If TotalCharges < 0 Then TotalCharges = 0
                                                                                TotalCharges = Math.Round(TotalCharges * 1.14) 'serv tax
                                                                                ' Fixed amounts for years 1 to 6, then 3% compound
                                                                                ' growth on the year-6 figure: year 8 gives 417.36 ×
                                                                                ' 1.03² = 442.78, which the 14% uplift below rounds
                                                                                ' to 505.
                                                                                If Mm = 1 Then
                                                                                    BonusAddition = 600
                                                                                ElseIf Mm = 2 Then
                                                                                    BonusAddition = 494.4
                                                                                ElseIf Mm = 3 Then
                                                                                    BonusAddition = 509.28
                                                                                ElseIf Mm = 4 Then
                                                                                    BonusAddition = 524.52
                                                                                ElseIf Mm = 5 Then
                                                                                    BonusAddition = 540.24
                                                                                ElseIf Mm = 6 Then
                                                                                    BonusAddition = 417.36
                                                                                ElseIf Mm > 6 Then
                                                                                    PowYrs = Mm - 6
                                                                                    BonusAddition = Math.Round(417.36 * (1.03 ^ PowYrs), 2)
                                                                                End If
                                                                                BonusAddition = Math.Round(BonusAddition * 1.14) 'serv tax
                                                                                ' All three deductions are taken together before
                                                                                ' growth is applied.
                                                                                ChgAtR14 = LoyAddnNYU + TotalCharges + BonusAddition

                                                                                fundvalue = PremCoAnnu + ProjectedFundValue
                                                                                ' Opening fund is this year's premium plus last
                                                                                ' year's closing value, less this year's deductions.
                                                                                OFM = PremCoAnnu + ProjectedFundValue - ChgAtR14
                                                                                ' Growth at the entered rate, rounded: 100000 at 8
                                                                                ' gives 108000.
                                                                                AddComputed = Math.Round(OFM * (1 + (BonusRate / 100)))
                                                                                FundType = ComboFundType.Text
                                                                                ' Only the first letter counts, in either case: D
                                                                                ' gives 0.5%, M gives 0.6%, and anything else stops
                                                                                ' the loop with errBlock, so no maturity is written.
                                                                                If UCase(Mid(FundType, 1, 1)) = "D" Then
                                                                                    FCR = 0.5
                                                                                ElseIf Not UCase(Mid(FundType, 1, 1)) = "M" Then
                                                                                    MsgBox("Fund Type Wrong", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany) : errBlock = True
                                                                                Else : FCR = 0.6
                                                                                End If
                                                                                If errBlock = True Then Exit While
                                                                                ' At 108000 with D, 0.5% is 540, raised by 14% to
                                                                                ' 616, leaving 107384 as next year's opening fund.
                                                                                FundChargeAmount = AddComputed * FCR / 100
                                                                                FundChargeAmount = Math.Round(FundChargeAmount * 1.14) 'serv tax
                                                                                NetAmount = Math.Round(AddComputed - FundChargeAmount)
                                                                                ProjectedFundValue = NetAmount
                                                                            End While
                                                                            ' txtMatAmt is written before CalIRR reads it back
                                                                            ' through Val, and IRR is read only after CalIRR
                                                                            ' returns.
                                                                            If Not errBlock Then
                                                                                txtMatAmt.Text = Math.Round(NetAmount)
                                                                                CalIRR(Val(ComboPolTerm.Text), PremCoAnnu, Val(txtMatAmt.Text))
                                                                                txtIRR.Text = IRR
                                                                                CBirr.Enabled = True
                                                                            End If
                                                                        Else : MsgBox("Please choose Fund Type.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany) : ComboFundType.Focus()
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Else
                                    MsgBox("Premium Amount invalid", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany)
                                End If
                            End If
                        End If
                    Else
                        MsgBox("Please select premium payment mode.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany)
                    End If

                    ' The tail turns flags into messages and re-entry: vfl1 and vfl2 skip to the
                    ' loop tests, a multiple flag shows its message and loops once more so the
                    ' next check falls through, and with no flag set errBlock is reset and the
                    ' method leaves.
                    If Not vfl1 Then
                        If Not vfl2 Then
                            Do
                                If Not yly Then
                                    Do
                                        If Not hly Then
                                            Do
                                                If Not qly Then
                                                    Do
                                                        If Not mly Then
                                                            If Not vfl3 Then
                                                                errBlock = False
                                                                Exit Sub
                                                            End If
                                                            ' The monthly hint held back from the first pass;
                                                            ' notValid makes the middle loop run again so the
                                                            ' empty-premium prompt follows.
                                                            vfl3 = False
                                                            MsgBox("Mly Premium range: 2,000 - 8,000  multiple of 250.", MsgBoxStyle.OkOnly)
                                                            notValid = True
                                                        End If
                                                        ' notValid exits each tail loop in turn, down to the
                                                        ' loop tests.
                                                        If notValid Then Exit Do
                                                        mly = False
                                                        ' mly is cleared before this message, so the
                                                        ' unconditional loop passes once more and reaches
                                                        ' Exit Sub.
                                                        MsgBox("Premium not multiple of 250", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany)
                                                    Loop
                                                End If
                                                If notValid Then Exit Do
                                                qly = False
                                                MsgBox("Premium not multiple of 1000", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany)
                                                ' errBlock only forces one more pass; the cleared
                                                ' flag then falls through to Exit Sub, which resets
                                                ' errBlock.
                                                errBlock = True
                                            Loop While errBlock
                                        End If
                                        If notValid Then Exit Do
                                        hly = False
                                        MsgBox("Premium not multiple of 1000", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany)
                                        errBlock = True
                                    Loop While errBlock
                                End If
                                If notValid Then Exit Do
                                yly = False
                                MsgBox("Premium not multiple of 1000", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, m.strCompany)
                                errBlock = True
                            Loop While errBlock
                        End If
                        ' Reached only when vfl2 is set and notValid is not: installments become
                        ' 12 and gotoRetPrm repeats the inner loop from the premium step.
                        If Not notValid Then
                            vfl2 = False
                            InstPerYear = 12
                            gotoRetPrm = True
                        End If
                    End If
                Loop While gotoRetPrm
            Loop While notValid
            ' Runs after the gotoRetPrm pass for M: vfl1 is cleared so the next pass can reach the
            ' projection, and the monthly premium goes to column 6.
            vfl1 = False
            D1.Item(6, 0).Value = txtPrm.Text
            goToCompute = True
        Loop While goToCompute
    End Sub

    ''' <summary>
    ''' Fixes the sum-assured option and disables the premium and maturity options before calling
    ''' Calprm812, calMaturityAmount812 and FillGrid812 in that order.
    ''' </summary>
    Private Sub CalAllValues812()
        RadioSA.Checked = True
        RadioPrm.Enabled = False
        RadioMat.Enabled = False
        Calprm812()
        calMaturityAmount812()
        FillGrid812()
    End Sub

    ''' <summary>
    ''' Goes from a wanted maturity amount to a premium: the table rate picked by txtNBD is per 1000
    ''' of maturity, the sum assured is ten times the rounded premium, and then the maturity,
    ''' premium and IRR boxes are adjusted in turn.
    ''' </summary>
    Private Sub calAllValues913fromMatSA()
        'for 913 from MatAmt /MatAmt definition calc prm (all values) then calc SA
        ReDim TPrate913(0 To 51)
        TPrate913(8) = 534.3
        TPrate913(9) = 535.9
        TPrate913(10) = 537.75
        TPrate913(11) = 540.0#
        TPrate913(12) = 542.2
        TPrate913(13) = 544.2
        TPrate913(14) = 545.85
        TPrate913(15) = 547.35
        TPrate913(16) = 548.7
        TPrate913(17) = 549.95
        TPrate913(18) = 551.05
        TPrate913(19) = 552.05
        TPrate913(20) = 552.9
        TPrate913(21) = 553.6
        TPrate913(22) = 554.2
        TPrate913(23) = 554.75
        TPrate913(24) = 555.3
        TPrate913(25) = 555.9
        TPrate913(26) = 556.65
        TPrate913(27) = 557.6
        TPrate913(28) = 558.85
        TPrate913(29) = 560.5
        TPrate913(30) = 562.65
        TPrate913(31) = 565.45
        TPrate913(32) = 569.05
        TPrate913(33) = 573.3
        TPrate913(34) = 578.15
        TPrate913(35) = 583.8
        TPrate913(36) = 590.35
        TPrate913(37) = 597.95
        TPrate913(38) = 606.85
        TPrate913(39) = 617.2
        TPrate913(40) = 629.35
        TPrate913(41) = 643.5
        TPrate913(42) = 660.1
        TPrate913(43) = 680.1
        TPrate913(44) = 704.4
        TPrate913(45) = 733.9

        Dim Prm As Double = 0
        ' Read before txtMatAmt is overwritten below: 100000 at index 20 gives 100000 × 552.9 /
        ' 1000 = 55290.
        Prm = Val(txtMatAmt.Text) * TPrate913(Val(txtNBD.Text)) / 1000
        txtPrm.Text = Math.Round(Prm)
        ' Uses the rounded premium before service tax is added, so 55290 gives 552900.
        txtSA.Text = Math.Round(Val(txtPrm.Text) * 10)
        Dim LoyAddnNYU As Double = 0
        ' Maturity below 150000 gets nothing, 150000 up to 400000 gets 3.5%, 400000 and above
        ' 4.5%: 200000 becomes 207000.
        If Val(txtMatAmt.Text) >= 150000 And Val(txtMatAmt.Text) < 400000 Then
            LoyAddnNYU = Val(txtMatAmt.Text) * 3.5 / 100
        ElseIf (Val(txtMatAmt.Text) >= 400000) Then
            LoyAddnNYU = Val(txtMatAmt.Text) * 4.5 / 100
        End If
        txtMatAmt.Text = Math.Round(Val(txtMatAmt.Text) + LoyAddnNYU)
        Dim LoyAddnUYU As Double = 0
        Dim DipYRate As Double = 0
        ' Growth over ten years on the pre-tax premium, less the premium: 55290 at 8% gives about
        ' 119367 − 55290 = 64077, shown in the reused subsequent-premium box and added to
        ' maturity.
        If cbLA.Checked = True Then
            DipYRate = Val(txtLArate.Text) / 100
            LoyAddnUYU = Val(txtPrm.Text) * ((1 + DipYRate) ^ 10)
            LoyAddnUYU = Math.Round(LoyAddnUYU - Val(txtPrm.Text))
            LblSubsPrm.Text = "Loylty Addn.in Mat."
            txtSubsPrm.Text = LoyAddnUYU.ToString
            LblSubsPrm.Visible = True : txtSubsPrm.Visible = True
            txtMatAmt.Text = Math.Round(Val(txtMatAmt.Text) + LoyAddnUYU)
        End If
        LblPaymentOnDeath.Visible = True : txtPaymentOnDeath.Visible = True
        LblPaymentOnDeath.Text = "Serv.Tax in Prm."
        ' The tax is 3.09% of the unrounded premium, shown in the reused death-payment box; 55290
        ' gives 1708 and the premium becomes 56998.
        txtPaymentOnDeath.Text = Math.Round(Prm * 3.09 / 100)
        txtPrm.Text = Val(txtPrm.Text) + Val(txtPaymentOnDeath.Text)
        ' The term is fixed at 10 here and the premium passed includes tax; IRR holds the result
        ' once CalIRR_SP returns.
        CalIRR_SP(10, Val(txtPrm.Text), Val(txtMatAmt.Text))
        txtIRR.Text = IRR

        CBirr.Checked = True
        D1.Item(0, 0).Value = True 'calculated by sum assured
        D1.Item(0, 1).Value = False
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False
        D1.Item(2, 0).Value = txtSA.Text
        ' Column 8 takes the tax-inclusive premium; dototals runs after every cell is set.
        D1.Item(8, 0).Value = txtPrm.Text
        dototals()

    End Sub

    ''' <summary>
    ''' Plan codes 2, 5 and 8, read from txtPlanCode rather than the Plancode parameter, get a fixed
    ''' 70; others take m.Bonus2013 for the given term and Plancode, and both boxes end up equal
    ''' either way.
    ''' </summary>
    Private Sub CalBonusRate(ByVal Plancode, ByVal polterm)
        If Not (Val(txtPlanCode.Text) = 2 Or Val(txtPlanCode.Text) = 5 Or Val(txtPlanCode.Text) = 8) Then
            txtDBR.Text = m.Bonus2013(polterm, Plancode)
            txtBonusRate.Text = Me.txtDBR.Text
        Else
            txtBonusRate.Text = "70" : txtDBR.Text = "70"
        End If
    End Sub
End Class
