' Computes modal premiums on a premium-calculation form for plan codes 102, 103 and 114, reading
' the form's text boxes and writing the basic, rider and total premiums back into them. Each
' routine puts a tabular rate per 1000 of sum assured into the shared TPrate, either through
' FindTabularPrm or through a direct OleDb query. It then applies a payment-mode loading or
' discount and a sum-assured rebate, and divides by 1000, 2000, 4000 or 12000 depending on payment
' frequency. Ages come from CalAge, whose diffyyyy and diffmm values are read right after the
' call, so CalAge must run before any term is derived. Plan 102 adds a premium-waiver rider and
' copies its total to POLICY_MASTER; plans 103 and 114 can add an AB rider at a flat rate per
' 1000.
Imports System.Data.OleDb
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

#Region "FORM LEVEL FUNCTIONS/METHODS"

    ''' <summary>
    ''' Derives the policy and premium terms from the child's age at maturity, prices the basic
    ''' cover, and adds the PWB rider priced by proposer age. Flag is True only when the proposer
    ''' age is present but not numeric. Flag1 marks a missing proposer age. Together they decide
    ''' whether the term and total fields are unlocked at the end.
    ''' </summary>
    Private Sub calprm102()
        Dim Flag As Boolean = False
        Dim Flag1 As Boolean = False
        ' Shows the maturity-age field, clears AB and forces PWB on, and locks the term and total
        ' fields while the calculation runs, so stale results are cleared first.
        Label10.Visible = True
        txtChildAgewhenPolicyMatures.Visible = True
        cbAB.Checked = False
        pmpolicyterm.ReadOnly = True
        pmpremiumterm.ReadOnly = True
        txtTotalModalPremium.ReadOnly = True
        Dim CAge As Integer = 0
        txtTotalModalPremium.Text = ""
        txtBasicSAModalPremium.Text = ""
        cbPWB.Checked = True
        If txtChildAgewhenPolicyMatures.Text = "" Then
            MsgBox("Please enter child age at the time of maturity.", MsgBoxStyle.Information, u.strCompany)
            txtChildAgewhenPolicyMatures.Focus()
        Else
            If IsNumeric(txtChildAgewhenPolicyMatures.Text) Then
                Dim agew1 As String = txtChildAgewhenPolicyMatures.Text
                ' Only the first two characters count as the maturity age, so "25" stays 25 and
                ' "123" becomes 12.
                agew1 = Mid(agew1, 1, 2)
                If IsNumeric(agew1) Then
                    ' CalAge compares the commencement date with the date of birth; its whole-year
                    ' difference in diffyyyy becomes the entry age.
                    CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(pmdobdd.Text), Val(pmdobmm.Text), Val(pmdobyyyy.Text))
                    Age = diffyyyy
                    EntryAge.Text = Age
                    CAge = Age
                    ' Both terms run from entry age to maturity age. For example, maturity age 25
                    ' with entry age 7 gives a term of 18.
                    pmpolicyterm.Text = Val(agew1) - Age
                    pmpremiumterm.Text = Val(agew1) - Age
                    ' Terms are accepted only from 15 to 35 years inclusive; outside that range a
                    ' message is shown and no premium is computed.
                    If Val(pmpolicyterm.Text) < 15 Then
                        MsgBox("Policy Term Less than 15 years", MsgBoxStyle.Information, u.strCompany)
                        pmpolicyterm.Focus()
                    Else
                        If (Val(pmpolicyterm.Text) <= 35) Then
                            If cbPWB.Checked = True Then
                                ' FindTabularPrm leaves the rate per 1000 in TPrate, which the
                                ' following lines adjust in place.
                                FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(agew1 - Age), Val(agew1 - Age))
                                ' Yearly gets a 3% discount and Half Yearly 1.5%; every other mode
                                ' keeps the tabular rate. For example, a rate of 50 on Yearly
                                ' becomes 48.5.
                                If pmMODE.Text = "Yearly" Then
                                    TPrate = TPrate - ((TPrate * 3) / 100)
                                ElseIf pmMODE.Text <> "Half Yearly" Then
                                    TPrate = TPrate + ((TPrate * 0) / 100)
                                Else
                                    TPrate = TPrate - ((TPrate * 1.5) / 100)
                                End If
                                ' The sum-assured rebate is taken off the rate per 1000.
                                ' Continuing the example, a sum assured of 80000 lowers 48.5 to
                                ' 47.5.
                                If Val(PMSumAssured.Text) >= 55000 And Val(PMSumAssured.Text) <= 100000 Then
                                    TPrate = TPrate - 1
                                ElseIf Val(PMSumAssured.Text) >= 105000 Then
                                    TPrate = TPrate - 2
                                End If
                                ' Entry ages above 17 add 1 per 1000 back onto the rate.
                                If Age > 17 Then
                                    TPrate = TPrate + 1
                                End If
                                ' Premium is the sum assured times the rate over 1000, split by
                                ' frequency. The example gives 80000 × 47.5 / 1000 = 3800 yearly.
                                ' Modes other than these three leave the total blank, as it was
                                ' cleared above.
                                If pmMODE.Text = "Yearly" Then
                                    txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 1000), 0)
                                ElseIf pmMODE.Text = "Half Yearly" Then
                                    txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 2000), 0)
                                ElseIf pmMODE.Text = "Quarterly" Then
                                    txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 4000), 0)
                                End If
                                ' The basic premium is kept separately before the PWB loading is
                                ' added to the total.
                                txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                                'UPTO PWB
                                Dim agew As Integer = 0
                                If txtPropAge.Text <> "" Then
                                    ' Flag becomes True when the proposer age is not numeric; that
                                    ' value is what triggers the message after the main block.
                                    Flag = IsNumeric(txtPropAge.Text) = False
                                    If Flag = False Then
                                        agew = Math.Round(Val(txtPropAge.Text))
                                        Dim dur As Integer
                                        ' The rider duration is the number of years until the
                                        ' child reaches 18. For example, a child aged 7 gives a
                                        ' duration of 11.
                                        dur = 18 - CAge
                                        Dim sql As String = ""
                                        ' Each proposer age band selects a different rate column:
                                        ' up to 25, 26–30, 31–35, 36–40, 41–45 and 46–50.
                                        If agew < 26 Then
                                            sql = "select age025 as PWBprm from PWBRates102and109 where duration =" & dur
                                        ElseIf agew > 25 And agew < 31 Then
                                            sql = "select age2630 as PWBprm from PWBRates102and109 where duration =" & dur
                                        ElseIf agew > 30 And agew < 36 Then
                                            sql = "select age3135 as PWBprm from PWBRates102and109 where duration =" & dur
                                        ElseIf agew > 35 And agew < 41 Then
                                            sql = "select age3640 as PWBprm from PWBRates102and109 where duration =" & dur
                                        ElseIf agew > 40 And agew < 46 Then
                                            sql = "select age4145 as PWBprm from PWBRates102and109 where duration =" & dur
                                        ElseIf agew > 45 And agew < 51 Then
                                            sql = "select age4650 as PWBprm from PWBRates102and109 where duration =" & dur
                                        End If
                                        Dim conn As New OleDbConnection(u.strConnXLDB)
                                        If conn.State = ConnectionState.Closed Then conn.Open()
                                        Dim comm As OleDbCommand
                                        comm = New OleDbCommand(sql, conn)
                                        Dim dr As OleDbDataReader
                                        dr = comm.ExecuteReader
                                        ' Read is called before HasRows is checked, and a table
                                        ' with no matching duration gives a PWB rate of 0.
                                        dr.Read()
                                        Dim pmttt As Double = 0.0
                                        If dr.HasRows Then
                                            pmttt = dr.Item("pwbprm")
                                        Else
                                            pmttt = 0.0
                                        End If
                                        ' The PWB rate gets the same 3% Yearly and 1.5% Half
                                        ' Yearly discounts as the basic rate.
                                        If pmMODE.Text = "Yearly" Then
                                            pmttt = pmttt - ((pmttt * 3) / 100)
                                        ElseIf pmMODE.Text = "Half Yearly" Then
                                            pmttt = pmttt - ((pmttt * 1.5) / 100)
                                        End If
                                        ' The PWB premium is a percentage of the basic modal
                                        ' premium. For example, a rate of 4 on Yearly becomes
                                        ' 3.88, and 3800 × 3.88 / 100 = 147.44 rounds to 147,
                                        ' giving a total of 3947.
                                        txtPWBprm.Text = Math.Round(((Val(txtTotalModalPremium.Text) * pmttt) / 100), 0)
                                        txtTotalModalPremium.Text = Math.Round(Val(txtTotalModalPremium.Text) + ((Val(txtTotalModalPremium.Text) * pmttt) / 100), 0)
                                        POLICY_MASTER.txtTotalModalPremium.Text = Math.Round(Val(txtTotalModalPremium.Text) + ((Val(txtTotalModalPremium.Text) * pmttt) / 100), 0)
                                        ' The command and connection are released here only after
                                        ' the reader's value has been used. The reader itself is
                                        ' never closed explicitly.
                                        comm.Dispose()
                                        comm = Nothing
                                        conn.Close()
                                        conn.Dispose()
                                        conn = Nothing
                                    End If
                                Else
                                    MsgBox("Pl. enter proposer's age,", MsgBoxStyle.Information, u.strCompany)
                                    txtPropAge.Focus()
                                    Flag1 = True
                                End If
                            Else
                                FindTabularPrm(Val(pmPLANCODE.Text), Age, Val(agew1) - Age, Val(agew1) - Age)
                                If pmMODE.Text = "Yearly" Then
                                    TPrate = TPrate - ((TPrate * 3) / 100)
                                ElseIf pmMODE.Text <> "Half Yearly" Then
                                    TPrate = TPrate + ((TPrate * 0) / 100)
                                Else
                                    TPrate = TPrate - ((TPrate * 1.5) / 100)
                                End If
                                If Val(PMSumAssured.Text) >= 55000 And Val(PMSumAssured.Text) <= 100000 Then
                                    TPrate = TPrate - 1
                                ElseIf Val(PMSumAssured.Text) >= 105000 Then
                                    TPrate = TPrate - 2
                                End If
                                If Age > 17 Then
                                    TPrate = TPrate + 1
                                End If
                                If pmMODE.Text = "Yearly" Then
                                    txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 1000), 0)
                                ElseIf pmMODE.Text = "Half Yearly" Then
                                    txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 2000), 0)
                                ElseIf pmMODE.Text = "Quarterly" Then
                                    txtTotalModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 4000), 0)
                                End If
                                txtBasicSAModalPremium.Text = txtTotalModalPremium.Text
                                POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text
                            End If
                            ' Term and total fields are unlocked only when the proposer age was
                            ' both present and numeric.
                            If Flag = False Then
                                If Flag1 = False Then
                                    pmpolicyterm.ReadOnly = False
                                    pmpremiumterm.ReadOnly = False
                                    txtTotalModalPremium.ReadOnly = False
                                    ' A negative premium, for example when the rebate exceeds a
                                    ' small tabular rate, is reported and both premium fields are
                                    ' blanked.
                                    If (Val(txtBasicSAModalPremium.Text) < 0) Or (Val(txtTotalModalPremium.Text) < 0) Then
                                        MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                                        txtTotalModalPremium.Text = ""
                                        txtBasicSAModalPremium.Text = ""
                                    End If
                                End If
                            End If
                        Else
                            MsgBox("Policy Term more than 35 years", MsgBoxStyle.Information, u.strCompany)
                            pmpolicyterm.Focus()
                        End If
                    End If
                Else
                    MsgBox("Invalid Age", MsgBoxStyle.Information, u.strCompany)
                End If
            Else
                MsgBox("Age of child at the time of maturity invalild.", MsgBoxStyle.Information, u.strCompany)
                txtChildAgewhenPolicyMatures.Focus()
            End If
        End If
        ' Because Flag is cleared on the first pass, this loop shows the invalid-age message at
        ' most once.
        Do Until Flag = False
            Flag = False
            MsgBox("Proposer's age invalid,", MsgBoxStyle.Information, u.strCompany)
            txtPropAge.Focus()
        Loop
        Flag1 = False
    End Sub

    ''' <summary>
    ''' Prices plan 103 from the terms and entry age already on the form. The term and entry-age
    ''' fields must hold integers, because assigning their text to Integer raises an exception
    ''' otherwise.
    ''' </summary>
    Private Sub CALPRM103()
        Dim PTerm As Integer = pmpolicyterm.Text
        Dim PPTerm As Integer = pmpremiumterm.Text
        Dim Mode As String = pmMODE.Text
        Dim BenAge As Integer = EntryAge.Text
        Dim BenSA As Double = Val(PMSumAssured.Text)
        Dim Facrate As Double = 0.0

        FindTabularPrm("103", BenAge, PTerm, PPTerm)

        Dim factor As Integer = 0
        Dim ldrate As Double = 0.0
        Dim extra As Double = 0

        ' The sum-assured rebate is 0 for Single mode or sums up to 50000, 1 for 55000–100000, and
        ' 2 for any other sum above 50000.
        If Mode = "Single" Then
            extra = 0
        ElseIf BenSA > 50000 Then
            If BenSA >= 55000 And BenSA <= 100000 Then
                extra = 1
            Else
                extra = 2
            End If
        Else
            extra = 0
        End If

        ' Each branch applies the mode discount, subtracts the rebate, scales by sum assured over
        ' 1000 and divides by the number of instalments. For example, a rate of 50 with 80000 on
        ' Half Yearly gives (50 − 0.75 − 1) × 80 / 2 = 1930. Single matches no branch, so Facrate
        ' stays 0. Math.Round rounds halves to even.
        If Mid(pmMODE.Text, 1, 1) = "Y" Then
            factor = 1
            ldrate = 3
            Facrate = ((TPrate - (TPrate * ldrate) / 100) - extra) * BenSA / 1000
            Facrate = Math.Round(Facrate / factor)
        End If
        If Mid(pmMODE.Text, 1, 1) = "H" Then
            factor = 2
            ldrate = 1.5
            Facrate = ((TPrate - (TPrate * ldrate) / 100) - extra) * BenSA / 1000
            Facrate = Math.Round(Facrate / factor)
        End If
        If Mid(pmMODE.Text, 1, 1) = "Q" Then
            factor = 4
            ldrate = 0
            Facrate = ((TPrate - (TPrate * ldrate) / 100) - extra) * BenSA / 1000
            Facrate = Math.Round(Facrate / factor)
        End If
        If Mid(pmMODE.Text, 1, 1) = "M" Then
            factor = 12
            ldrate = 0
            Facrate = ((TPrate - (TPrate * ldrate) / 100) - extra) * BenSA / 1000
            Facrate = Math.Round(Facrate / factor)
        End If
        txtBasicSAModalPremium.Text = Facrate

        If cbAB.Checked = False Then
            txtABsa.Text = ""
            txtABprm.Text = ""
            txtTotalModalPremium.Text = txtBasicSAModalPremium.Text
        Else
            ' The AB rider is allowed only for entry ages of 18 or more; for younger ages the
            ' checkbox is unticked and the basic premium becomes the total.
            If Val(EntryAge.Text) >= 18 Then
                ' AB cover defaults to the sum assured, is rounded down to a whole 1000 and is
                ' capped at 5,000,000. For example, 82500 becomes 82000, costing 82 yearly at 1
                ' per 1000.
                If txtABsa.Text = "" Then
                    txtABsa.Text = PMSumAssured.Text
                End If
                txtABsa.Text = Val(txtABsa.Text) - (Val(txtABsa.Text) Mod 1000)
                If Val(txtABsa.Text) > 5000000 Then
                    txtABsa.Text = 5000000
                End If
                If (Mid(pmMODE.Text, 1, 1)) = "M" Then
                    txtABprm.Text = Val(txtABsa.Text) / 12000
                End If
                If (Mid(pmMODE.Text, 1, 1)) = "Q" Then
                    txtABprm.Text = Val(txtABsa.Text) / 4000
                End If
                If (Mid(pmMODE.Text, 1, 1)) = "H" Then
                    txtABprm.Text = Val(txtABsa.Text) / 2000
                End If
                If (Mid(pmMODE.Text, 1, 1)) = "Y" Then
                    txtABprm.Text = Val(txtABsa.Text) / 1000
                End If
                txtABprm.Text = Math.Round(Val(txtABprm.Text) + 0)
                txtTotalModalPremium.Text = Val(txtBasicSAModalPremium.Text) + Val(txtABprm.Text)
                ' Choosing AB clears the CIR, TR and PWB riders and their amounts, so those riders
                ' are not combined with AB here.
                cbCIR.Checked = False
                cbTRsa.Checked = False
                cbPWB.Checked = False

                txtCIRsa.Text = ""
                txtTRSA.Text = ""
                txtPWBsa.Text = ""

                txtCIRprm.Text = ""
                txtTRprm.Text = ""
                txtPWBprm.Text = ""
            Else
                cbAB.Checked = False
                txtABsa.Text = ""
                txtABprm.Text = ""
                txtTotalModalPremium.Text = txtBasicSAModalPremium.Text
            End If
        End If

    End Sub

    ''' <summary>
    ''' Prices plan 114 from the dependent's age band, asked for through an input box, together with
    ''' the entry age at a fixed 15-year premium term.
    ''' </summary>
    Private Sub calprm114()
        Dim ppterm As Integer
        If pmPLANCODE.Text = "114" Then
            validBit = False
            ' The prompt repeats while validBit stays False; within this loop, only the CheckDOB_H
            ' call run on each pass can end it.
            While validBit = False
                DOB = InputBox("DOB of Dependent as dd/mm/yyyyy")
                CheckDOB_H()
            End While
            ' DOB is sliced by position, with day in characters 1–2, month in 4–5 and year in
            ' 7–10, so it must follow the dd/mm/yyyy layout.
            CalAge(Val(pmdocdd.Text), Val(pmdocmm.Text), Val(pmdocyyyy.Text), Val(Mid(DOB, 1, 2)), Val(Mid(DOB, 4, 2)), Val(Mid(DOB, 7, 4)))
            ppterm = 0
            ' Six months or more rounds the dependent's age up. For example, 8 years 7 months
            ' counts as 9.
            If diffmm >= 6 Then
                ppterm = diffyyyy + 1
            Else
                ppterm = diffyyyy
            End If
            ' The dependent age becomes a band key for the rate table: under 10 maps to 9, 10–19
            ' to 19, and 20 or more to 99.
            If ppterm < 10 Then
                ppterm = 9
            ElseIf ppterm > 9 And ppterm < 20 Then
                ppterm = 19
            ElseIf ppterm > 19 Then
                ppterm = 99
            End If
            ' The premium term is fixed at 15 before the query reads it back from the field.
            pmpremiumterm.Text = 15
            Dim conn As New OleDbConnection(u.strConnXLDB)
            Dim sql As String = "SELECT premium as rate from TPrates114 where age=" & Val(EntryAge.Text) & "and hage=" & ppterm & " and  term = " & Val(pmpremiumterm.Text)

            Dim comm As OleDbCommand
            comm = New OleDbCommand(sql, conn)
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
            conn.Open()
            Dim dr As OleDbDataReader
            dr = comm.ExecuteReader
            dr.Read()
            ' A missing table row leaves TPrate at 0, so the premium comes out 0, or negative
            ' after the rebate.
            If dr.HasRows Then
                TPrate = dr.Item("rate")
            Else
                TPrate = 0
            End If

            ' Displays the raw tabular rate before any loading is applied.
            MsgBox(TPrate.ToString)

            ' Yearly gets a 3% discount, Half Yearly 1.5%, and "Monthly - Ordinary" a 5% loading;
            ' other modes keep the rate unchanged.
            If pmMODE.Text = "Yearly" Then
                TPrate = TPrate - ((TPrate * 3) / 100)
            ElseIf pmMODE.Text = "Half Yearly" Then
                TPrate = TPrate - ((TPrate * 1.5) / 100)
            ElseIf pmMODE.Text = "Monthly - Ordinary" Then
                TPrate = TPrate + ((TPrate * 5) / 100)
            End If

            If Val(PMSumAssured.Text) >= 55000 And Val(PMSumAssured.Text) <= 100000 Then
                TPrate = TPrate - 1
            ElseIf Val(PMSumAssured.Text) >= 105000 Then
                TPrate = TPrate - 2
            End If

            ' Any mode other than Yearly, Half Yearly or Quarterly is treated as monthly and
            ' divided by 12000.
            If pmMODE.Text = "Yearly" Then
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 1000), 0)
            ElseIf pmMODE.Text = "Half Yearly" Then
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 2000), 0)
            ElseIf pmMODE.Text <> "Quarterly" Then
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 12000), 0)
            Else
                txtBasicSAModalPremium.Text = Math.Round(((Val(PMSumAssured.Text) * TPrate) / 4000), 0)
            End If
            txtTotalModalPremium.Text = txtBasicSAModalPremium.Text
            If cbAB.Checked = False Then
                txtABprm.Text = "" : txtABsa.Text = ""
            Else
                ' The AB rider costs 1 per 1000 of the entered AB cover, split by the same
                ' frequency divisors as the basic premium.
                If pmMODE.Text = "Yearly" Then
                    txtABprm.Text = Math.Round(((Val(txtABsa.Text) * 1) / 1000), 0)
                ElseIf pmMODE.Text = "Half Yearly" Then
                    txtABprm.Text = Math.Round(((Val(txtABsa.Text) * 1) / 2000), 0)
                ElseIf pmMODE.Text <> "Quarterly" Then
                    txtABprm.Text = Math.Round(((Val(txtABsa.Text) * 1) / 12000), 0)
                Else
                    txtABprm.Text = Math.Round(((Val(txtABsa.Text) * 1) / 4000), 0)
                End If
            End If
            ' When AB is off, its premium field is blank, so Val gives 0 and the total equals the
            ' basic premium.
            txtTotalModalPremium.Text = Val(txtABprm.Text) + Val(txtBasicSAModalPremium.Text)
            If (Val(txtBasicSAModalPremium.Text) < 0) Or (Val(txtTotalModalPremium.Text) < 0) Then
                MsgBox("Please enter only valid values", MsgBoxStyle.Information, u.strCompany)
                txtTotalModalPremium.Text = ""
                txtBasicSAModalPremium.Text = ""
            End If
        End If
    End Sub

#End Region

End Class
