' Checks a premium entry and projects a fund value year by year on the form. calAllValues802 reads
' the first letter of the payment mode and checks the premium against floors and a ceiling. It
' rounds the premium, derives the minimum and maximum sum assured, and writes premium and rider
' cells into the D1 grid before calling dototals. One of two yearly loops, chosen by ComboPPT,
' then subtracts charges, applies the growth rate and a fund-type charge, and carries the fund
' into the next year. The final fund goes to txtMatAmt and a return figure from CalIRR_SP or
' CalIRR goes to txtIRR, with MC, CIC and IRR read right after the calls that precede them.
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A failed check shows a message and leaves through Exit Sub, so the grid and text boxes may
    ''' be only partly updated. The four flags are tested in nested order, and the block after the
    ''' nested Ifs shows the message for whichever flag is set.
    ''' </summary>
    Private Sub calAllValues802()

        Dim needtounderwrite As Boolean = False
        Dim needtounderwriteSP As Boolean = False
        Dim needtounderwriteSA As Boolean = False
        Dim needtounderwriteMP As Boolean = False
        Dim stopcal As Boolean = False
        ' Cells (0,2) and (0,4) of D1 are cleared here and again after rounding; nothing in this
        ' routine sets them back on.
        D1(0, 2).Value = False
        D1(0, 4).Value = False
        btnAboutLA.Visible = False
        ComboFundType.Visible = True
        lblFundType.Visible = True
        ' The list is rebuilt on every call; later the fund type is matched only on its first two
        ' letters, case-insensitive.
        ComboFundType.Items.Clear()
        ComboFundType.Items.Add("Growth.")
        ComboFundType.Items.Add("Balanc.")
        ComboFundType.Items.Add("Secd.")
        ComboFundType.Items.Add("Bond")
        ' modeFactor turns one instalment into the annual amount: Y gives 1, H 2, Q 4, M 12 and S
        ' 1. Any other first letter leaves it at 0.
        Dim modeFactor As Integer = 0
        Dim prm As Double = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            modeFactor = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            modeFactor = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            modeFactor = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            modeFactor = 12
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            modeFactor = 1
        End If
        ' Monthly instalments below 1750 set the first flag; every later check runs only while
        ' that flag is clear.
        If Mid(ComboMode.Text, 1, 1) = "M" Then
            If Val(txtPrm.Text) < 1750 Then
                needtounderwriteMP = True
            End If
        End If
        If needtounderwriteMP = False Then
            ' Single premium has its own floor of 30000, applied to the entered amount without
            ' annualising.
            If Mid(ComboMode.Text, 1, 1) = "S" Then
                If Val(txtPrm.Text) < 30000 Then
                    needtounderwriteSP = True
                End If
            End If
            If needtounderwriteSP = False Then
                ' Y, H and Q are compared after annualising, e.g. quarterly 4500 gives 18000,
                ' which is below 20000, so it is rejected. Monthly is left out here because it has
                ' its own floor.
                If Mid(ComboMode.Text, 1, 1) = "Y" Or Mid(ComboMode.Text, 1, 1) = "H" Or Mid(ComboMode.Text, 1, 1) = "Q" Then
                    prm = Val(txtPrm.Text) * modeFactor
                    If prm < 20000 Then
                        needtounderwrite = True
                    End If
                End If
                If needtounderwrite = False Then
                    ' The 100000 ceiling applies to the annualised amount for every mode except
                    ' single, e.g. monthly 9000 gives 108000 and is rejected.
                    If Mid(ComboMode.Text, 1, 1) = "Y" Or Mid(ComboMode.Text, 1, 1) = "H" Or Mid(ComboMode.Text, 1, 1) = "Q" Or Mid(ComboMode.Text, 1, 1) = "M" Then
                        prm = Val(txtPrm.Text) * modeFactor
                        If prm > 100000 Then
                            needtounderwriteSA = True
                        End If
                    End If
                    If needtounderwriteSA = False Then
                        ' Non-monthly modes round the annualised premium down to a multiple of
                        ' 1000, with a floor of 20000, and write the per-instalment amount back.
                        ' For example, quarterly 6300 gives 25200, then 25000, so txtPrm becomes
                        ' 6250. An amount already a multiple of 1000 leaves the box untouched.
                        If Mid(ComboMode.Text, 1, 1) <> "M" Then
                            prm = Val(txtPrm.Text) * modeFactor
                            If prm Mod 1000 > 0 Then
                                prm = prm - prm Mod 1000
                                If prm < 20000 Then
                                    prm = 20000
                                    MsgBox("Annualised Premium made multiple of 1000 and not less than 2000.", MsgBoxStyle.Information, m.strCompany)
                                End If
                                txtPrm.Text = Math.Round(prm / modeFactor)
                            End If
                        Else
                            ' Monthly premiums are rounded down to a multiple of 250 with a floor
                            ' of 1750, e.g. 1900 becomes 1750 and 2100 becomes 2000.
                            If Val(txtPrm.Text) Mod 250 > 0 Then
                                txtPrm.Text = Val(txtPrm.Text) - Val(txtPrm.Text) Mod 250
                                If Val(txtPrm.Text) < 1750 Then
                                    txtPrm.Text = "1750"
                                End If
                                MsgBox("Mly Premium made multiple of 250/-.", MsgBoxStyle.Information, m.strCompany)
                            End If
                        End If
                        ' The subsequent-premium and payment-on-death labels and boxes are reused
                        ' to show the minimum and maximum sum assured.
                        LblSubsPrm.Text = "Minimum S.A."
                        LblPaymentOnDeath.Text = "Maximum S.A."
                        LblSubsPrm.Visible = True
                        LblPaymentOnDeath.Visible = True
                        txtSubsPrm.Visible = True
                        txtPaymentOnDeath.Visible = True
                        D1(0, 4).Value = False
                        D1(0, 2).Value = False
                        ' prm is recomputed from the now-rounded txtPrm so that both limits use
                        ' the premium as stored.
                        prm = Val(txtPrm.Text) * modeFactor
                        ' Regular modes set the minimum sum assured to the annual premium times
                        ' (term + 1), e.g. 24000 over 10 years gives 264000. Single premium uses
                        ' 110% when txtNBD is 45 or more and 125% otherwise, e.g. 40000 gives
                        ' 44000 or 50000.
                        If Not Mid(ComboMode.Text, 1, 1) = "S" Then
                            txtSubsPrm.Text = prm * Val(ComboPolTerm.Text) + prm
                        ElseIf Val(txtNBD.Text) >= 45 Then
                            txtSubsPrm.Text = prm * (11 / 10)
                        Else
                            txtSubsPrm.Text = prm * (5 / 4)
                        End If
                        ' D1(0,3) is forced off outside entry ages 18 to 50. Inside that range, a
                        ' single-premium case with it off shows a prompt, which CIRclickinULIP
                        ' limits to two showings because the counter only grows.
                        If Not (Val(txtEntryAge.Text) > 17 And (Val(txtEntryAge.Text)) < 51) Then
                            D1(0, 3).Value = False
                        ElseIf D1(0, 3).Value = False Then
                            If Mid(ComboMode.Text, 1, 1) = "S" Then
                                If CIRclickinULIP < 2 Then
                                    MsgBox("If Critical Illness Rider is to be opted, then click  for it in the grid below. And click Calculate.", MsgBoxStyle.Information, m.strCompany)
                                    CIRclickinULIP = CIRclickinULIP + 1
                                End If
                            End If
                        End If
                        ' Regular modes set the maximum to 25 times the annual premium when txtNBD
                        ' is 46 or more, else 30 times. Single premium uses 3 or 5 times, cutting
                        ' on txtNBD plus term at 66 when D1(0,3) is off and at 56 when it is on.
                        ' For example, single 40000 with 40 plus 20 = 60 gives 200000 when off and
                        ' 120000 when on.
                        If Not Mid(ComboMode.Text, 1, 1) = "S" Then
                            If Val(txtNBD.Text) >= 46 Then
                                txtPaymentOnDeath.Text = prm * 25
                            Else
                                txtPaymentOnDeath.Text = prm * 30
                            End If
                        ElseIf D1(0, 3).Value = False Then
                            If Val(txtNBD.Text) + Val(ComboPolTerm.Text) >= 66 Then
                                txtPaymentOnDeath.Text = prm * 3
                            Else
                                txtPaymentOnDeath.Text = prm * 5
                            End If
                        Else
                            If Val(txtNBD.Text) + Val(ComboPolTerm.Text) >= 56 Then
                                txtPaymentOnDeath.Text = prm * 3
                            Else
                                txtPaymentOnDeath.Text = prm * 5
                            End If
                        End If
                        ' A blank sum assured takes the minimum, which passes the range check
                        ' whenever the minimum does not exceed the maximum. Any other value
                        ' outside the range stops the routine before the grid is written.
                        If txtSA.Text = "" Then txtSA.Text = txtSubsPrm.Text
                        If Not (Val(txtSA.Text) >= Val(txtSubsPrm.Text) And Val(txtSA.Text) <= Val(txtPaymentOnDeath.Text)) Then
                            MsgBox("Please enter the sum assured with the minimum-maximum limits.", MsgBoxStyle.Information, m.strCompany)
                            txtSA.Focus()
                            Exit Sub
                        End If
                        D1(2, 0).Value = txtSA.Text
                        ' D1(0,1) is allowed only for entry ages 18 to 60. When it is on, D1(2,1)
                        ' copies the sum assured clamped to 25000..5000000, and that amount is the
                        ' base for the yearly BA charge.
                        If Not (Val(txtEntryAge.Text) > 17 And (Val(txtEntryAge.Text)) < 61) Then
                            D1(0, 1).Value = False
                        ElseIf D1(0, 1).Value = True Then
                            D1(2, 1).Value = D1(2, 0).Value

                            If Val(D1(2, 1).Value) < 25000 Then D1(2, 1).Value = "25000"
                            If Val(D1(2, 1).Value) > 5000000 Then D1(2, 1).Value = "5000000"
                        End If
                        ' D1(0,3) follows the same pattern with ages 18 to 50 and a clamp of
                        ' 50000..1000000; D1(2,3) is the base of the yearly AS_Renamed charge.
                        If Not (Val(txtEntryAge.Text) > 17 And (Val(txtEntryAge.Text)) < 51) Then
                            D1(0, 3).Value = False
                        ElseIf D1(0, 3).Value = True Then
                            D1(2, 3).Value = D1(2, 0).Value

                            If Val(D1(2, 3).Value) < 50000 Then D1(2, 3).Value = "50000"
                            If Val(D1(2, 3).Value) > 1000000 Then D1(2, 3).Value = "1000000"
                        End If
                        ' For the five known modes, one of rows 3, 4, 5, 6 and 8 in column 0
                        ' receives the premium and the others are set to "0" before dototals runs.
                        If Mid(ComboMode.Text, 1, 1) = "Y" Then
                            D1(3, 0).Value = txtPrm.Text
                            D1(4, 0).Value = "0"
                            D1(5, 0).Value = "0"
                            D1(6, 0).Value = "0"
                            D1(8, 0).Value = "0"
                        End If
                        If Mid(ComboMode.Text, 1, 1) = "H" Then
                            D1(4, 0).Value = txtPrm.Text
                            D1(3, 0).Value = "0"
                            D1(5, 0).Value = "0"
                            D1(6, 0).Value = "0"
                            D1(8, 0).Value = "0"
                        End If
                        If Mid(ComboMode.Text, 1, 1) = "Q" Then
                            D1(5, 0).Value = txtPrm.Text
                            D1(3, 0).Value = "0"
                            D1(4, 0).Value = "0"
                            D1(6, 0).Value = "0"
                            D1(8, 0).Value = "0"
                        End If
                        If Mid(ComboMode.Text, 1, 1) = "M" Then
                            D1(6, 0).Value = txtPrm.Text
                            D1(4, 0).Value = "0"
                            D1(5, 0).Value = "0"
                            D1(3, 0).Value = "0"
                            D1(8, 0).Value = "0"
                        End If
                        If Mid(ComboMode.Text, 1, 1) = "S" Then
                            D1(8, 0).Value = txtPrm.Text
                            D1(4, 0).Value = "0"
                            D1(5, 0).Value = "0"
                            D1(6, 0).Value = "0"
                            D1(3, 0).Value = "0"
                        End If
                        dototals()
                        ' The growth rate box must hold a numeric value; an empty or non-numeric
                        ' entry stops the routine here with focus moved to it.
                        cbLA.CheckState = CheckState.Checked
                        cbLA.Enabled = True
                        txtLArate.Enabled = True
                        cbLA.Text = "Fund Growth Rt."
                        If txtLArate.Text = "" Then
                            MsgBox("Pl. Enter Projected Growth rate of Fund.", MsgBoxStyle.Information, m.strCompany)
                            txtLArate.Focus()
                            Exit Sub
                        ElseIf Not IsNumeric(txtLArate.Text) Then
                            MsgBox("Projected growth rate not valid.", MsgBoxStyle.Information, m.strCompany)
                            txtLArate.Focus()
                            Exit Sub
                        End If
                        ' A blank fund type stops the routine with a prompt; otherwise the yearly
                        ' projection runs and checks the fund type inside each pass.
                        If ComboFundType.Text <> "" Then
                            Dim ysyear As Integer = 0
                            Dim iage As Integer = 0
                            Dim DOB As String = ""
                            Dim iYear As Integer = 0
                            Dim iprm As Double = 0
                            Dim iSA As Double = 0
                            Dim FMCbeginning As Double = 0
                            Dim FMCend As Double = 0
                            Dim DAAbeginning As Double = 0
                            Dim DAAend As Double = 0
                            Dim riderpre As Double = 0
                            Dim AB1 As Double = 0
                            Dim AB As Double = 0
                            Dim aba As Double = 0
                            Dim BA1 As Double = 0
                            Dim BA As Double = 0
                            Dim AS_Renamed As Double = 0
                            Dim ASA As Double = 0
                            Dim ADAB As Double = 0
                            Dim GainLossBeforePay As Double = 0
                            Dim GainLoss As Double = 0
                            Dim FMC As Double = 0
                            Dim AMC As Double = 0
                            Dim strfundtype As String = ""
                            Dim fundtypecharge1 As Double = 0
                            Dim fundtypecharge As Double = 0
                            ' A ComboPPT of 1 or less selects the single-payment projection, where
                            ' premium enters only in year 1. Larger values select the regular
                            ' loop, which adds the annual premium every year.
                            If Val(ComboPPT.Text) <= 1 Then
                                While iYear < Val(ComboPolTerm.Text)
                                    iYear = iYear + 1
                                    DOB = Mid(ComboMode.Text, 1, 1)
                                    iage = Val(txtEntryAge.Text) + (iYear - 1)
                                    ysyear = Val(Mid(txtDOC.Text, 7, 4)) + (iYear - 1)
                                    iSA = Val(txtSA.Text)

                                    ' iprm is read each year but zeroed after year 1, so only the
                                    ' first year adds premium and the 3.3% riderpre charge, e.g.
                                    ' 30000 gives 990.
                                    iprm = Val(txtPrm.Text)
                                    DAAbeginning = Val(D1(2, 3).Value)
                                    FMCbeginning = Val(txtLArate.Text)
                                    FMC = 0
                                    ' AMC is reset from D1(2,1) at the top of every pass and
                                    ' overwritten with the fund value only at the end. BA
                                    ' therefore uses the D1(2,1) amount, while the fund carries
                                    ' forward through GainLossBeforePay.
                                    AMC = Val(D1(2, 1).Value)
                                    If Not (iYear = 1) Then
                                        riderpre = 0
                                        iprm = 0
                                    Else
                                        riderpre = iprm * (33 / 10) / 100
                                    End If
                                    riderpre = Math.Round(riderpre + 0)
                                    ' MC is read right after calmortcharge(iage). The charge
                                    ' applies to the sum assured less the carried fund, floored at
                                    ' 0, per 1000, then scaled by 114/100. For example, iSA
                                    ' 500000, fund 100000 and MC 2 give 800, then 912.
                                    calmortcharge(iage)
                                    AB1 = MC

                                    If (iSA - GainLossBeforePay) < 0 Then
                                        aba = 0
                                    End If
                                    AB = (iSA - GainLossBeforePay) * MC / 1000
                                    If AB < 0 Then AB = 0

                                    AB = Math.Round(AB * (114 / 100))
                                    BA1 = 0.5
                                    ' BA is 0.5 per 1000 of the D1(2,1) amount, scaled by 114/100,
                                    ' e.g. 500000 gives 250, then 285.
                                    BA = AMC * 0.5 / 1000
                                    BA = Math.Round(BA * (114 / 100))
                                    ' CIC is read after calCIcharge(iage) and applied per 1000 of
                                    ' D1(2,3); from age 60 on, this charge is set to 0.
                                    calCIcharge(iage)
                                    AS_Renamed = DAAbeginning * CIC / 1000

                                    AS_Renamed = Math.Round(AS_Renamed * (114 / 100))
                                    If iage > 59 Then
                                        CIC = 0
                                        AS_Renamed = CIC
                                    End If
                                    ' ADAB starts at 360 and grows 3% a year before the 114/100
                                    ' scale. Year 1 gives 410, while year 3 gives 360 × 1.0609 =
                                    ' 381.92, then 435.
                                    ADAB = If(iYear <> 1, 360 * (1.03 ^ (iYear - 1)), 360)

                                    ADAB = Math.Round(ADAB * (114 / 100))
                                    ASA = riderpre + AB + BA + AS_Renamed + ADAB

                                    If iYear > 1 Then
                                        DAAend = 0
                                    End If
                                    ' Each fund step takes premium plus the carried fund, less all
                                    ' charges, then grows it by the txtLArate percentage and
                                    ' rounds, e.g. 20000 at 8 gives 21600.
                                    GainLoss = iprm + GainLossBeforePay - ASA
                                    FMCend = Math.Round(GainLoss * (1 + FMCbeginning / 100))


                                    strfundtype = ComboFundType.Text
                                    ' The fund-type rate is 0.8 for GR, 0.5 for BO, 0.6 for SE and
                                    ' 0.7 for BA, in percent. Any other text shows a message, sets
                                    ' stopcal and leaves the loop, so no maturity or return is
                                    ' written.
                                    If UCase(Mid(strfundtype, 1, 2)) = "GR" Then
                                        fundtypecharge1 = 0.8
                                    ElseIf UCase(Mid(strfundtype, 1, 2)) = "BO" Then
                                        fundtypecharge1 = 0.5
                                    ElseIf UCase(Mid(strfundtype, 1, 2)) = "SE" Then
                                        fundtypecharge1 = 0.6
                                    ElseIf UCase(Mid(strfundtype, 1, 2)) = "BA" Then
                                        fundtypecharge1 = 0.7
                                    Else
                                        MsgBox("Fund Type Wrong", MsgBoxStyle.Information, m.strCompany)
                                        stopcal = True
                                    End If
                                    If stopcal Then Exit While
                                    ' The fund-type charge is taken from the grown fund, scaled by
                                    ' 114/100 and rounded. For example, 21600 with GR gives 172.8,
                                    ' then 197, leaving 21403 to carry into the next year.
                                    fundtypecharge = FMCend * fundtypecharge1 / 100
                                    fundtypecharge = Math.Round(fundtypecharge * (114 / 100))

                                    AMC = Math.Round(FMCend - fundtypecharge)
                                    GainLossBeforePay = AMC
                                End While
                                ' After the last year AMC holds the final fund; with a term of 0
                                ' the loop never runs and AMC stays 0. The return uses the term,
                                ' the entered premium and this maturity value.
                                If Not stopcal Then
                                    txtMatAmt.Text = Math.Round(AMC)
                                    CalIRR_SP(Val(ComboPolTerm.Text), Val(txtPrm.Text), Val(txtMatAmt.Text))
                                    txtIRR.Text = IRR
                                End If
                            Else
                                ' The regular loop repeats the same steps, but adds the annualised
                                ' premium every year and uses a different riderpre schedule.
                                GainLossBeforePay = 0
                                While iYear < Val(ComboPolTerm.Text)
                                    iYear = iYear + 1
                                    DOB = Mid(ComboMode.Text, 1, 1)

                                    iage = Val(txtEntryAge.Text) + (iYear - 1)
                                    ysyear = Val(Mid(txtDOC.Text, 7, 4)) + (iYear - 1)
                                    iSA = Val(txtSA.Text)
                                    ' The premium is annualised from the mode letter; S matches
                                    ' none of these branches, so iprm stays 0 in that case.
                                    If Mid(ComboMode.Text, 1, 1) = "Y" Then
                                        iprm = Val(txtPrm.Text)
                                    ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                                        iprm = Val(txtPrm.Text) * 2
                                    ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                                        iprm = Val(txtPrm.Text) * 4
                                    ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                                        iprm = Val(txtPrm.Text) * 12
                                    End If
                                    DAAbeginning = Val(D1(2, 3).Value)
                                    FMCbeginning = Val(txtLArate.Text)
                                    FMC = 0

                                    AMC = Val(D1(2, 1).Value)
                                    ' riderpre is 7.5% of the annual premium in year 1, 5% in
                                    ' years 2 to 5 and 3% after that, e.g. 24000 gives 1800, 1200
                                    ' and 720.
                                    If iYear = 1 Then
                                        riderpre = iprm * (75 / 10) / 100
                                    ElseIf iYear = 2 Then
                                        riderpre = iprm * 5 / 100
                                    ElseIf iYear = 3 Then
                                        riderpre = iprm * 5 / 100
                                    ElseIf iYear = 4 Then
                                        riderpre = iprm * 5 / 100
                                    ElseIf iYear = 5 Then
                                        riderpre = iprm * 5 / 100
                                    Else
                                        riderpre = iprm * 3 / 100
                                    End If
                                    riderpre = Math.Round(riderpre + 0)
                                    calmortcharge(iage)
                                    AB1 = MC

                                    If (iSA - GainLossBeforePay) < 0 Then
                                        aba = 0
                                    End If
                                    AB = (iSA - GainLossBeforePay) * MC / 1000
                                    If AB < 0 Then AB = 0
                                    AB = Math.Round(AB * (114 / 100))
                                    BA1 = 0.5
                                    BA = AMC * 0.5 / 1000
                                    BA = Math.Round(BA * (114 / 100))
                                    calCIcharge(iage)
                                    AS_Renamed = DAAbeginning * CIC / 1000
                                    AS_Renamed = Math.Round(AS_Renamed * (114 / 100))
                                    If iage > 59 Then
                                        CIC = 0
                                        AS_Renamed = CIC
                                    End If
                                    ADAB = If(iYear <> 1, 360 * (1.03 ^ (iYear - 1)), 360)

                                    ADAB = Math.Round(ADAB * (114 / 100))
                                    ASA = riderpre + AB + BA + AS_Renamed + ADAB

                                    If iYear > 1 Then
                                        DAAend = 0
                                    End If
                                    GainLoss = iprm + GainLossBeforePay - ASA
                                    FMCend = Math.Round(GainLoss * (1 + FMCbeginning / 100))
                                    strfundtype = ComboFundType.Text
                                    If UCase(Mid(strfundtype, 1, 2)) = "GR" Then
                                        fundtypecharge1 = 0.8
                                    ElseIf UCase(Mid(strfundtype, 1, 2)) = "BO" Then
                                        fundtypecharge1 = 0.5
                                    ElseIf UCase(Mid(strfundtype, 1, 2)) = "SE" Then
                                        fundtypecharge1 = 0.6
                                    ElseIf UCase(Mid(strfundtype, 1, 2)) = "BA" Then
                                        fundtypecharge1 = 0.7
                                    Else
                                        MsgBox("Fund Type Wrong", MsgBoxStyle.Information, m.strCompany)
                                        stopcal = True
                                    End If
                                    If stopcal Then Exit While
                                    fundtypecharge = FMCend * fundtypecharge1 / 100
                                    fundtypecharge = Math.Round(fundtypecharge * (114 / 100))

                                    AMC = Math.Round(FMCend - fundtypecharge)
                                    GainLossBeforePay = AMC
                                End While
                                If Not stopcal Then
                                    txtMatAmt.Text = Math.Round(AMC)
                                    ' CalIRR receives the annualised premium from the last pass,
                                    ' not the per-instalment txtPrm.
                                    CalIRR(Val(ComboPolTerm.Text), iprm, Val(txtMatAmt.Text))
                                    txtIRR.Text = IRR
                                End If
                            End If
                        Else
                            MsgBox("Please choose Fund Type.", MsgBoxStyle.Information, m.strCompany)
                            ComboFundType.Focus()
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If

        ' At most one flag can be set, because each later check sits inside the block for the
        ' earlier flag being clear. Each flag shows its limit message and ends the routine, while
        ' after a normal run all four are clear and nothing here fires.
        If needtounderwriteMP Then
            needtounderwriteMP = False
            MsgBox("Monthly Premium Less than Rs.1750/-.", MsgBoxStyle.Information, m.strCompany)
            stopcal = True
            Exit Sub
        End If
        If needtounderwriteSP Then
            needtounderwriteSP = False
            MsgBox("Single Premium less than Rs.30000/-.", MsgBoxStyle.Information, m.strCompany)
            stopcal = True
            If stopcal Then Exit Sub
        End If
        If needtounderwrite Then
            needtounderwrite = False
            MsgBox("Annualised Premium less than  Rs.20000/-.", MsgBoxStyle.Information, m.strCompany)
            stopcal = True
            If stopcal Then Exit Sub
        End If
        If needtounderwriteSA Then
            needtounderwriteSA = False
            MsgBox("Annualised Premium more than Rs.100000/-.", MsgBoxStyle.Information, m.strCompany)
            stopcal = True
            If stopcal Then Exit Sub
        End If

    End Sub
End Class
