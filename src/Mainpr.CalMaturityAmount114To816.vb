' Computes maturity amounts, related payouts and an IRR for several plan codes on this form. Each
' routine reads the sum assured, premium, term, mode and rate fields from the form controls and
' writes its results back to text boxes and labels. Most routines then call an IRR helper and copy
' the IRR member into txtIRR. CalMaturityAmount114 also reads pension rates through OleDb from
' m.strConnXLDB, and it must compute txtMatAmt before it can derive the pension from it.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Net.Mail
Imports System.Math
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for a notional age and builds the maturity amount from a yearly bonus accrued only up
    ''' to age 65 plus the FAB rate. It pays out 20% as a lump sum and uses the other 80% to buy a
    ''' monthly pension. The pension rate is the table rate for the departure age plus a band
    ''' addition chosen by purchase price.
    ''' </summary>
    Private Sub CalMaturityAmount114()
        Dim bError As Boolean = False
        Dim DeathAge As Integer


        If txtFABrate.Text <> "" Then

            DeathAge = 0
            Try
                ' A blank, cancelled or non-numeric reply fails the Integer conversion, so the
                ' Catch shows the prompt message and sets bError, which skips the whole
                ' calculation.
                DeathAge = InputBox("Please Enter the Notional Maturity Age for calculating the maturity value.", m.strCompany)
            Catch Excep As Exception
                MsgBox("Pl. Fill the Notional Maturity Age", MsgBoxStyle.Information, m.strCompany)
                bError = True
            End Try

            If bError = False Then
                Dim BonusTill As Integer
                Dim yrtilllastlap As Integer
                Dim yrtotill As Double
                Dim valuetoForMaturity As Double
                Dim TotalBonus As Double
                Dim Fromage As Integer
                Dim yrTil65 As Double
                Dim RegPrm As Double
                Dim ModePrm As Double


                BonusTill = DeathAge
                ' Bonus stops accruing at 65. For example, age 70 with txtNBD 40 and SA 100000
                ' gives 25 years, so yrtotill is 100000 + 100000*25*100/1000 = 350000, and a FAB
                ' rate of 500 brings TotalBonus to 400000.
                If BonusTill > 65 Then BonusTill = 65
                yrtilllastlap = Round(BonusTill - Val(txtNBD.Text))
                yrtotill = Round(Val(txtSA.Text) + Val(txtSA.Text) * yrtilllastlap * 100 / 1000)
                TotalBonus = yrtotill + Val(txtFABrate.Text) * Val(txtSA.Text) / 1000

                txtMatAmt.Text = TotalBonus.ToString
                RadioMat.Text = "Death Claim @ age " & DeathAge.ToString
                txtPaymentOnDeath.Text = CStr(Round(Val(txtMatAmt.Text) * 0.2))
                txtPaymentOnDeath.Visible = True
                LblPaymentOnDeath.Visible = True
                valuetoForMaturity = Round(Val(txtMatAmt.Text) * 0.8)
                'Pension & Commuted Amount 
                Fromage = Round(Val(txtEntryAge2.Text) + DeathAge - Val(txtNBD.Text))

                ' Clamps the lookup age to the range 30 to 84 inclusive.
                If Fromage < 30 Then Fromage = 30
                If Fromage > 84 Then Fromage = 84

                'Regular Pension Rs.For 1 Lac

                yrTil65 = 0



                Dim sql As String

                sql = "select PensionRate from JeevanSeltavexFinalTable810 where pensiontype = 4 and pensionmode='M' and age =" & Fromage

                Dim cn As OleDbConnection
                Dim cmd As OleDbCommand
                Dim rs1 As OleDb.OleDbDataReader
                cn = New OleDbConnection(m.strConnXLDB)
                If cn.State = ConnectionState.Open Then cn.Close()
                cn.Open()

                cmd = New OleDbCommand(sql, cn)
                rs1 = cmd.ExecuteReader()
                ' Read is called before HasRows is checked. If no row matches, yrTil65 stays 0 and
                ' the pension comes only from the rate addition.
                rs1.Read()

                If rs1.HasRows Then
                    yrTil65 = rs1("PensionRate")
                End If
                cn.Close()
                cn.Dispose()
                cn = Nothing
                cmd.Dispose()
                cmd = Nothing

                'Rate Addition added 
                Dim sqlRateAddition As String
                Dim cncomRate As OleDbConnection
                Dim cmdcomRate As OleDbCommand
                Dim rscomRate As OleDb.OleDbDataReader
                Dim yrcommonRate As Double
                yrcommonRate = 0

                ' Selects the band whose inclusive from/to range holds the purchase value. If no
                ' band matches, the addition stays 0. If several match, only the first row read is
                ' used.
                sqlRateAddition = "select PensionRateAddition from Plan810RateAdditions where pensionpurchasepricefrom <=" & valuetoForMaturity & "  and pensionpurchasepriceto >=" & valuetoForMaturity & " and pensionmode='M'"
                cncomRate = New OleDbConnection(m.strConnXLDB)
                If cncomRate.State = ConnectionState.Open Then cncomRate.Close()
                cncomRate.Open()

                cmdcomRate = New OleDbCommand(sqlRateAddition, cncomRate)
                rscomRate = cmdcomRate.ExecuteReader()
                rscomRate.Read()

                If rscomRate.HasRows Then
                    yrcommonRate = CDbl(rscomRate("PensionRateaddition"))
                End If
                cncomRate.Close()
                cncomRate.Dispose()
                cncomRate = Nothing
                cmdcomRate.Dispose()
                cmdcomRate = Nothing
                RegPrm = yrTil65 + yrcommonRate


                ' Treats RegPrm as a yearly rate per 1000 of purchase value, spread over 12
                ' months. 320000 at a combined rate of 60 gives 320000*60/12000 = 1600 a month.
                ModePrm = Round((valuetoForMaturity * RegPrm / 12000))

                txtSubsPrm.Text = CStr(ModePrm)
                txtSubsPrm.Visible = True
                LblSubsPrm.Visible = True
                LblSubsPrm.Left = 670
                LblSubsPrm.Top = 170

                LblSubsPrm.Text = "Mly Pension @ Dep.Age " & Fromage
                LblPaymentOnDeath.Left = 670
                txtPaymentOnDeath.Text = CStr(Round(Val(txtMatAmt.Text) * 0.2))
                txtPaymentOnDeath.Visible = True
                LblPaymentOnDeath.Visible = True

                LblPaymentOnDeath.Text = "Lump Sum @ Dep Age " & Fromage

                Dim ModalFac As Integer
                ModalFac = 0
                ' ModalFac is the number of premium instalments per year, and both Y and S count
                ' as one. Any other mode leaves it at 0, so the total premium passed to the IRR
                ' becomes 0.
                If Mid(ComboMode.Text, 1, 1) = "Y" Or Mid(ComboMode.Text, 1, 1) = "S" Then
                    ModalFac = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    ModalFac = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    ModalFac = 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    ModalFac = 12
                End If
                Dim PPT As Integer
                ' This span is measured to the entered age, not to the 65 cap. It goes to
                ' CalIRR_LP as the first argument, and ComboPPT goes in as the fourth.
                PPT = Round(DeathAge - Val(txtNBD.Text))
                Dim TotalPrm As Double
                Dim MatAmt As Double
                TotalPrm = Val(txtPrm.Text) * ModalFac
                MatAmt = Val(txtMatAmt.Text)
                CalIRR_LP(PPT, TotalPrm, MatAmt, Val(ComboPPT.Text))
                txtIRR.Text = IRR
            End If

        Else
            ' Reached when the FAB rate field is blank. Nothing is calculated, and focus returns
            ' to that field.
            MsgBox("Please fill in Terminal Bonus Amount.", MsgBoxStyle.Information, m.strCompany)
            txtFABrate.Focus()

        End If

        bError = False
    End Sub

    Private Sub calmaturityamount159()
        ' Adds 75 per thousand of SA for each policy year. A term below 8 gets no LA rate. For
        ' example, SA 100000 and term 10 give 175000, and the LA rate of 65 adds 6500, for a total
        ' of 181500.
        txtMatAmt.Text = Val(txtSA.Text) + (75 * Val(txtSA.Text) * (Val(ComboPolTerm.Text) - 0) / 1000)
        Dim PerThouLArate As Double
        Dim LArate As Double
        PerThouLArate = 0

        If Val(ComboPolTerm.Text) = 8 Then PerThouLArate = 45
        If Val(ComboPolTerm.Text) = 9 Then PerThouLArate = 55
        If Val(ComboPolTerm.Text) = 10 Then PerThouLArate = 65
        If Val(ComboPolTerm.Text) = 11 Then PerThouLArate = 75
        If Val(ComboPolTerm.Text) = 12 Then PerThouLArate = 90
        If Val(ComboPolTerm.Text) > 12 Then PerThouLArate = 90

        LArate = Round(Val(txtSA.Text) * PerThouLArate / 1000)
        txtLArate.Text = PerThouLArate
        txtMatAmt.Text = Val(txtMatAmt.Text) + LArate
        LblSubsPrm.Visible = True
        LblSubsPrm.Text = "Including SB Payments"
        LblSubsPrm.ForeColor = Color.Black
    End Sub

    Private Sub calmaturityamount162()
        CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
        ' Adds bonus at the looked-up rate for the term minus 5 years, plus a flat 50 per thousand
        ' for the 5 remaining years.
        txtMatAmt.Text = Val(txtSA.Text) + (Val(txtBonusRate.Text) * Val(txtSA.Text) * (Val(ComboPolTerm.Text) - 5) / 1000) + ((50 * Val(txtSA.Text)) * 5 / 1000)

    End Sub
    Private Sub calMaturityAmount165()

    End Sub
    Private Sub calmaturityamount167()
        Dim IncludeSBIRR As Boolean = False
        Dim IncludeSBIRRAnnualMode As Boolean = False
        Dim IncludeCommonArrangement As Boolean = False

        CalBonusRate167(txtPlanCode.Text, ComboPolTerm.Text)

        txtMatAmt.Text = Val(txtSA.Text) + (Val(txtBonusRate.Text) * Val(txtSA.Text) * (Val(ComboPolTerm.Text) - 5) / 1000) + ((50 * Val(txtSA.Text)) * 5 / 1000)
        ' FABrate is reset so a value left from an earlier calculation is not reused. If
        ' CalculateFABrate is skipped or leaves it at 0, the text box value is used instead.
        FABrate = 0
        'BonusFund
        If CBIncludeFAB.Checked Then CalculateFABrate()
        If FABrate = 0 Then FABrate = Val(txtFABrate.Text)
        txtMatAmt.Text = (FABrate * Val(txtSA.Text) / 1000) + Val(txtMatAmt.Text)
        Dim PolTerm As Integer
        Dim PPT As Integer
        Dim MatAmt As Double
        Dim CombAnnualPrm As Double
        ' CInt throws on non-numeric combo text, so these fields must hold numbers here, unlike
        ' the Val-based reads in calmaturityamount168.
        PolTerm = CInt(ComboPolTerm.Text)
        PPT = CInt(ComboPPT.Text)
        MatAmt = CDbl(txtMatAmt.Text)

        CombAnnualPrm = 0
        ' The annual premium is the instalment times 1, 2 or 4 for Y, H or Q. M is handled by the
        ' loop below. Any other mode shows a message and sets IncludeCommonArrangement, which
        ' stops the IRR from running.
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            CombAnnualPrm = Val(txtPrm.Text)
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            CombAnnualPrm = Val(txtPrm.Text) * 2
        ElseIf Mid(ComboMode.Text, 1, 1) <> "Q" Then
            IncludeSBIRRAnnualMode = (Mid(ComboMode.Text, 1, 1) = "M")
            If IncludeSBIRRAnnualMode = False Then
                MsgBox("Mode in correct", MsgBoxStyle.Information, m.strCompany)
                ComboMode.Focus()
                IncludeCommonArrangement = True
            End If
        Else

            CombAnnualPrm = Val(txtPrm.Text) * 4
        End If

        ' For Y, H and Q the first pass runs the IRR and exits. For M the first pass only sets the
        ' annual premium to 12 instalments and sets IncludeSBIRR, so the second pass runs the IRR.
        ' For an invalid mode the IRR call is skipped and the loop exits.
        Do
            If IncludeSBIRR OrElse Not IncludeSBIRRAnnualMode Then
                If IncludeSBIRR OrElse Not IncludeCommonArrangement Then
                    IncludeSBIRR = False
                    CalIRR_LP(PolTerm, CombAnnualPrm, MatAmt, PPT)
                    txtIRR.Text = IRR
                End If
                IncludeCommonArrangement = False
                Exit Do
            End If
            IncludeSBIRRAnnualMode = False
            CombAnnualPrm = Val(txtPrm.Text) * 12
            IncludeSBIRR = True
        Loop While IncludeSBIRR = True

    End Sub
    Private Sub calmaturityamount168()
        CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
        txtMatAmt.Text = Val(txtSA.Text) + (Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text) / 1000)
        FABrate = Val(txtFABrate.Text)
        txtMatAmt.Text = (FABrate * Val(txtSA.Text) / 1000) + Val(txtMatAmt.Text)
        Dim PolTerm As Integer
        Dim PPT As Integer
        Dim MatAmt As Double
        Dim CombAnnualPrm As Double
        PolTerm = CInt(Val(ComboPolTerm.Text))
        PPT = CInt(Val(ComboPPT.Text))
        MatAmt = Val(txtMatAmt.Text)
        CombAnnualPrm = Val(txtPrm.Text)

        ' The IRR method is picked by the premium paying term against the policy term. When PPT is
        ' 1 and the term is longer, both CalIRR_LP and CalIRR_SP run, and the single-premium
        ' result ends up in txtIRR. When PPT is above the term, none runs and txtIRR keeps its old
        ' value.
        If PPT < PolTerm Then
            CalIRR_LP(PolTerm, CombAnnualPrm, MatAmt, PPT)
            txtIRR.Text = IRR
        End If
        If PPT = PolTerm Then
            CalIRR(PolTerm, Val(txtPrm.Text), MatAmt)
            txtIRR.Text = IRR
        End If
        If PPT = 1 Then
            CalIRR_SP(PolTerm, Val(txtPrm.Text), MatAmt)
            txtIRR.Text = IRR

        End If
    End Sub
    Private Sub calMaturityAmount171()
        If txtPlanCode.Text = "171" Then
            ' For plan 171 only, the bonus rate is 50 for a 5-year term and 55 otherwise. Other
            ' plans keep whatever txtBonusRate already holds.
            If Val(ComboPolTerm.Text) <> 5 Then txtBonusRate.Text = "55" Else txtBonusRate.Text = "50"
        End If


        Dim SBOnLAPerThous As Double
        SBOnLAPerThous = Val(txtSA.Text) * Val(txtLArate.Text) / 1000

        Dim LAPerThous As Double
        LAPerThous = Val(txtBonusRate.Text) / 1000
        Dim PolTerm As Integer
        Dim LA As Double

        PolTerm = Val(ComboPolTerm.Text)
        ' Compounds the rate per thousand over the term. SA 100000 at 55 for 10 years gives
        ' 100000*1.055^10 - 100000, about 70814.
        LA = Val(txtSA.Text) * ((1 + LAPerThous) ^ PolTerm) - Val(txtSA.Text)

        ' The survival benefit, taken from txtLArate per thousand of SA, is added only when cbLA
        ' is ticked.
        If cbLA.Checked = False Then
            txtMatAmt.Text = Round(Val(txtSA.Text) + 0 + LA)
        Else
            txtMatAmt.Text = Round(Val(txtSA.Text) + SBOnLAPerThous + LA)
        End If


        Dim PolTerm1 As Integer
        Dim Prm As Integer
        Dim MatAmt As Double
        PolTerm1 = Round(Val(ComboPolTerm.Text))
        ' The premium is rounded to a whole Integer before it goes to CalIRR171.
        Prm = Round(Val(txtPrm.Text))
        MatAmt = Val(txtMatAmt.Text)

        CalIRR171(PolTerm1, Prm, MatAmt)

    End Sub
    Private Sub calMaturityAmount175()
        If txtLArate.Text <> "" Then
            Dim PolTerm As Integer
            Dim SBOnLAPerThous As Double
            Dim LA As Double

            PolTerm = Round(Val(ComboPolTerm.Text))
            ' Here the rate is per hundred and compounds the premium itself. A premium of 100000
            ' at 6% over 5 years gives a maturity of about 133823.
            SBOnLAPerThous = Val(txtLArate.Text) / 100
            LA = Val(txtPrm.Text) * ((1 + SBOnLAPerThous) ^ PolTerm)
            LA = LA - Val(txtPrm.Text)
            txtMatAmt.Text = Round(Val(txtPrm.Text) + LA)

            CalIRR175()
        Else
            MsgBox("Loyalty Addition is Blank", MsgBoxStyle.Information, m.strCompany)
            txtLArate.Focus()
        End If
    End Sub
    Private Sub calMaturityAmount816()
        If txtLArate.Text <> "" Then

            ' Simple rather than compound: the premium plus the rate per thousand of SA. CDbl
            ' throws if the premium field is blank or not numeric.
            txtMatAmt.Text = CStr(Round(CDbl(txtPrm.Text) + (Val(txtSA.Text) / 1000) * Val(txtLArate.Text)))

            CalIRR175()

        Else
            MsgBox("Loyalty Addition is Blank", MsgBoxStyle.Information, m.strCompany)
            txtLArate.Focus()
        End If
    End Sub
    Private Sub Calmaturityamount178()
        Dim LAIsblank As Boolean = False
        CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)

        ' The FAB box is unchecked, so FAB never counts for this plan.
        CBIncludeFAB.CheckState = CheckState.Unchecked
        Dim LA As Double
        LA = 0
        If cbLA.CheckState <> CheckState.Checked Then
            LA = 0
        Else
            ' A ticked LA box with a blank rate suppresses every output below and triggers the
            ' prompt at the label.
            LAIsblank = txtLArate.Text = ""
            If LAIsblank = False Then
                LA = Val(txtLArate.Text)
            End If

        End If
        If LAIsblank = False Then
            ' The maturity value is the bonus alone, rate times SA times term per thousand, with
            ' no sum assured added. The yearly annuity is 5.5% of SA.
            txtMatAmt.Text = Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text) / 1000
            LblSubsPrm.Text = "Yly. Life Annuity of Rs."
            txtSubsPrm.Text = Round(Val(txtSA.Text) * 5.5 / 100)
            LblSubsPrm.Visible = True
            txtSubsPrm.Visible = True
            LblPaymentOnDeath.Visible = True
            txtPaymentOnDeath.Visible = True
            ' The loyalty addition counts in the death payment only when cbLA is ticked.
            txtPaymentOnDeath.Text = Val(txtSA.Text) + (LA * Val(txtSA.Text) / 1000)

        End If

' The flag is cleared before the jump back, so the message shows once and the second check falls
' through to the end.
Calmaturityamount178ERR:
        If LAIsblank Then


            LAIsblank = False
            MsgBox("Enter Loyalty Addition Per 1000 Sum Assured. Pl. Ensure that the IRR does not go beyond preferably 7.5%. It is just a suggestion.")
            GoTo Calmaturityamount178ERR
        End If

    End Sub

    Private Sub Calmaturityamount179()

        Dim Sbprm As Double
        Dim PolYear As Integer
        Dim ThTax As Double
        Dim TaxPer As Double
        Dim PPT As Double

        Sbprm = 0
        PolYear = 0
        ' Survival benefit totals and instalment counts are fixed for terms 12, 16 and 20. Any
        ' other term leaves both at 0, and the If on the IRR call guards the division by PolYear.
        If Val(ComboPolTerm.Text) = 12 Then
            Sbprm = Round(Val(txtSA.Text) * 0.3)
            PolYear = 2
        ElseIf Val(ComboPolTerm.Text) = 16 Then
            Sbprm = Round(Val(txtSA.Text) * 0.45)
            PolYear = 3
        ElseIf Val(ComboPolTerm.Text) = 20 Then
            Sbprm = Round(Val(txtSA.Text) * 0.4)
            PolYear = 4
        End If
        txtSubsPrm.Text = Sbprm.ToString

        Dim Prm As Double
        Prm = 0
        ' Y counts as one instalment a year, H as two and Q as four. Any other value, including
        ' blank, counts as twelve.
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            Prm = Val(txtPrm.Text)
        Else
            If Mid(ComboMode.Text, 1, 1) <> "H" Then
                If Mid(ComboMode.Text, 1, 1) <> "Q" Then
                    Prm = Val(txtPrm.Text) * 12
                Else
                    Prm = Val(txtPrm.Text) * 4
                End If
            Else


                Prm = Val(txtPrm.Text) * 2

            End If

        End If

        ' Maturity is the premiums over the paying term plus the loyalty addition per thousand of
        ' SA, less the survival benefits already paid.
        txtMatAmt.Text = (Prm * Val(ComboPPT.Text)) + (Val(txtLArate.Text) * Val(txtSA.Text) / 1000) - Sbprm

        Dim NewPolterm As Double
        NewPolterm = Prm

        ' The taxable premium is capped at 100000, and cmbTXR03 gives the tax percentage applied
        ' to it.
        If NewPolterm > 100000 Then NewPolterm = 100000
        PPT = Val(cmbTXR03.Text)

        ThTax = Round(NewPolterm * PPT / 100)

        ' The tax saving is deducted only when the yearly premium is at most a tenth of SA. For
        ' example, 20000 against SA 250000 at 30% gives ThTax 6000, so the IRR uses 14000.
        If Prm * 10 <= Val(txtSA.Text) Then Prm = Prm - ThTax


        ' The last argument is one survival benefit instalment, the total divided by the number of
        ' payments.
        CalIRR179(Val(ComboPolTerm.Text), Val(ComboPPT.Text), Prm, Val(txtMatAmt.Text), If(PolYear = 0, 0, Val(txtSubsPrm.Text) / PolYear))
        txtIRR.Text = IRR

    End Sub
End Class
