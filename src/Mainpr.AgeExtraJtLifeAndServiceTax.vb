' Works out entry ages for one or two lives, looks up and interpolates an age-extra premium rate,
' and adds or removes service tax on a row of D1 cells. It also empties cash-flow tables, issues
' the next serial number, filters keystrokes in numeric boxes and adds columns to
' InputToPresentation. Each table access opens its own OLE DB connection from a connection string
' and closes it again, so no connection is shared between methods. Setting txtEntryAge.Text raises
' txtEntryAge_TextChanged, so both age methods also re-run ShowPlans. ServiceTaxCal and
' ServiceTaxback are a pair: the second undoes the first by using the tax amounts the first left
' in row 5.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Math

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when the date in txtDOC is today or earlier; a future date leaves every box
    ''' unchanged. After calculateage, the entry age is txtNBD only when both txtNBD and txtLBD are
    ''' at least 19, otherwise txtLBD. For example, NBD 19 and LBD 18 gives 18.
    ''' </summary>
    Private Sub btnCalAg()
        ' CDate raises an error when txtDOC does not hold a date, and this method has no handler
        ' for it.
        If CDate(txtDOC.Text) <= Today.Date Then
            calculateage()
            If Val(txtNBD.Text) >= 19 And Val(txtLBD.Text) >= 19 Then
                txtEntryAge.Text = Val(txtNBD.Text)
            Else
                txtEntryAge.Text = Val(txtLBD.Text)
            End If
        Else
        End If

    End Sub
    ''' <summary>
    ''' Plan codes 178, 807, 41, 50, 102, 114, 159, 184 and 185 are exact text matches ("041" is not
    ''' "41"). They take the single path: calculateage2 runs and txtNBD2 is copied to txtEntryAge2.
    ''' Codes 807, 41 and 50 also refill the policy terms. Every other plan gets a combined
    ''' joint-life age.
    ''' </summary>
    Private Sub btnCalJtLifeAg()

        If txtPlanCode.Text <> "178" Then
            If txtPlanCode.Text <> "807" Then
                If txtPlanCode.Text <> "41" Then
                    If txtPlanCode.Text <> "50" Then
                        If txtPlanCode.Text <> "102" Then
                            If txtPlanCode.Text <> "114" Then
                                If txtPlanCode.Text <> "159" Then
                                    If txtPlanCode.Text <> "184" And txtPlanCode.Text <> "185" Then
                                        Dim NBD1 As Integer = 0
                                        Dim diff As Integer = 0
                                        Dim factor As Double = 0
                                        ' The younger age becomes the base and the gap becomes the
                                        ' lookup key. For NBD 40 and NBD2 35, the base is 35 and
                                        ' diff is 5. Equal ages give diff 0.
                                        If Val(txtNBD.Text) >= Val(txtNBD2.Text) Then
                                            NBD1 = Val(txtNBD2.Text)
                                            diff = Val(txtNBD.Text) - Val(txtNBD2.Text)
                                        Else
                                            NBD1 = Val(txtNBD.Text)
                                            diff = Val(txtNBD2.Text) - Val(txtNBD.Text)
                                        End If
                                        ' Only the second life's age is tested here. When it is
                                        ' under 18, nothing at all happens on this path.
                                        If Val(txtNBD2.Text) >= 18 Then
                                            ' Reads the factor for the age gap from the jointlife
                                            ' table. If no row matches, factor stays 0 and the
                                            ' combined age equals the younger age.
                                            Dim sql3 As String = "select factor from jointlife where diff =" & diff
                                            Dim ConnXL3 = New OleDbConnection(m.strConnXLDB)
                                            If ConnXL3.State = ConnectionState.Open Then
                                                ConnXL3.Close()
                                            End If
                                            ConnXL3.Open()
                                            Dim cmd3 As OleDbCommand = New OleDbCommand(sql3, ConnXL3)

                                            Dim rst3 As OleDbDataReader
                                            rst3 = cmd3.ExecuteReader()
                                            rst3.Read()

                                            If rst3.HasRows Then

                                                factor = CDbl(rst3.Item("factor"))

                                            End If
                                            ConnXL3.Close()
                                            ' With base 35 and a factor of 2, both entry-age boxes
                                            ' show 37. Setting txtEntryAge.Text here triggers
                                            ' ShowPlans through its TextChanged handler.
                                            Dim Age2 As Double = NBD1 + factor
                                            txtEntryAge.Text = Age2.ToString
                                            Dim Age3 As Double = NBD1 + factor
                                            txtEntryAge2.Text = Age3.ToString


                                            ' Fills the policy terms, blanks the term and PPT
                                            ' selections, then fills the terms again for the same
                                            ' plan.
                                            FillPolTerm(txtPlanCode.Text)
                                            ComboPolTerm.Text = ""
                                            ComboPPT.Text = ""
                                            FillPolTerm(txtPlanCode.Text)
                                            ' For the joint-life path, PPT is locked, the LA
                                            ' option is cleared and disabled, FAB is cleared but
                                            ' left enabled, the SA option is selected, and D1
                                            ' cells (0,0) and (0,1) are set True.
                                            ComboPPT.Enabled = False
                                            cbLA.CheckState = CheckState.Unchecked
                                            cbLA.Enabled = False
                                            txtLArate.Text = ""
                                            txtLArate.Enabled = False
                                            CBIncludeFAB.CheckState = CheckState.Unchecked
                                            CBIncludeFAB.Enabled = True
                                            txtFABrate.Text = ""
                                            txtFABrate.Enabled = True
                                            RadioSA.Checked = True
                                            D1.Item(0, 0).Value = True
                                            D1.Item(0, 1).Value = True

                                        Else
                                        End If

                                    Else
                                        calculateage2()
                                        txtEntryAge2.Text = txtNBD2.Text
                                    End If
                                Else
                                    calculateage2()
                                    txtEntryAge2.Text = txtNBD2.Text
                                End If
                            Else
                                calculateage2()
                                txtEntryAge2.Text = txtNBD2.Text
                            End If

                        Else
                            calculateage2()
                            txtEntryAge2.Text = txtNBD2.Text
                        End If

                    Else
                        calculateage2()
                        txtEntryAge2.Text = txtNBD2.Text
                        FillPolTerm(txtPlanCode.Text)
                    End If

                Else
                    calculateage2()
                    txtEntryAge2.Text = txtNBD2.Text
                    FillPolTerm(txtPlanCode.Text)
                End If

            Else
                calculateage2()
                txtEntryAge2.Text = txtNBD2.Text
                FillPolTerm(txtPlanCode.Text)
            End If

        Else
            calculateage2()
            txtEntryAge2.Text = txtNBD2.Text
        End If

    End Sub
    ''' <summary>
    ''' Removes every row of CashFlowSheet in one statement on a connection of its own.
    ''' </summary>
    Private Sub DeleteCashFlowSheet()
        Dim sql As String
        sql = "delete from CashFlowSheet"
        Dim ConnXL As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If ConnXL.State = ConnectionState.Closed Then
            ConnXL.Open()
        End If
        Dim Cmd As OleDbCommand = New OleDbCommand(sql, ConnXL)
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
        Cmd = Nothing
        ConnXL.Close()
        ConnXL.Dispose()
        ConnXL = Nothing
    End Sub
    ''' <summary>
    ''' Acts only when m.SCType is exactly "N"; any other value leaves both tables untouched. In
    ''' that case it empties the detail table and then the summary table, each on a separate
    ''' connection.
    ''' </summary>
    Private Sub SinglDelete()
        If m.SCType = "N" Then
            Dim sqlSinglediff As String
            sqlSinglediff = "delete from cashflowsheet"
            Dim ConnXL As OleDbConnection = New OleDbConnection(m.strConnXLDB)
            If ConnXL.State = ConnectionState.Closed Then ConnXL.Open()
            Dim Cmd3 As OleDbCommand = New OleDbCommand(sqlSinglediff, ConnXL)
            Cmd3.ExecuteNonQuery()
            ConnXL.Close()

            Dim sqlSinglediffSummary As String
            sqlSinglediffSummary = "delete from CashFlowSheetSUMMARY"
            Dim ConnXL3 As OleDbConnection = New OleDbConnection(m.strConnXLDB)
            If ConnXL3.State = ConnectionState.Closed Then ConnXL3.Open()
            Dim Cmd5 As OleDbCommand = New OleDbCommand(sqlSinglediffSummary, ConnXL3)
            Cmd5.ExecuteNonQuery()
            ConnXL3.Close()
        End If
    End Sub
    ''' <summary>
    ''' Fires on every change, whether typed or set by btnCalAg or btnCalJtLifeAg, so the plan list
    ''' follows the entry age.
    ''' </summary>
    Private Sub txtEntryAge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEntryAge.TextChanged
        ShowPlans()
    End Sub
    ''' <summary>
    ''' A policy term that is a multiple of 5 is looked up directly by term, plan and entry age. Any
    ''' other term is linearly interpolated between the rates at the multiples of 5 below and above
    ''' it. If either lookup finds no row, m.AgeExtraRate is not updated and
    ''' m.TransferAgeExtraToForm3 is not called.
    ''' </summary>
    Private Sub AgeExtraCal()
        If Val(ComboPolTerm.Text) Mod 5 <> 0 Then
            Dim polTermMinusFive As Integer = 0
            Dim polTermPlusFive As Integer = 0
            ' Rounds the term down to the band start. Term 17 gives 17 - 2 = 15, and the upper
            ' band is 20.
            polTermMinusFive = Val(ComboPolTerm.Text) - (Val(ComboPolTerm.Text) Mod 5)
            polTermPlusFive = polTermMinusFive + 5
            Dim sql3 As String = "select extraprm from AgeExtraRates where polterm = " & polTermMinusFive & " and plan=" & Val(txtPlanCode.Text) & " and age=" & Val(txtEntryAge.Text)
            Dim ConnXL3 = New OleDbConnection(m.strConnXLDB)
            If ConnXL3.State = ConnectionState.Closed Then
                ConnXL3.Open()
            End If

            Dim cmd3 As OleDbCommand = New OleDbCommand(sql3, ConnXL3)

            Dim rst3 As OleDbDataReader
            rst3 = cmd3.ExecuteReader()
            rst3.Read()

            ' If the lower-band lookup finds no row, the method ends without changing
            ' txtAgeExtraRate or ExRate.
            If rst3.HasRows Then
                ExRate = rst3.Item("ExtraPrm")
                txtAgeExtraRate.Text = ExRate
                ' The lower rate is held as a Double, so a fractional table value keeps its
                ' fraction when interpolating.
                Dim ExtraRateA As Double = txtAgeExtraRate.Text
                rst3.Close()
                cmd3.Dispose()
                ConnXL3.Close()
                ConnXL3.Dispose()
                ConnXL3 = Nothing
                ' The second query differs from the first only in using the upper band's term.
                Dim sql As String = "select extraprm from AgeExtraRates where polterm = " & polTermPlusFive & " and plan=" & Val(txtPlanCode.Text) & " and age=" & Val(txtEntryAge.Text)
                Dim ConnXL As OleDbConnection = New OleDbConnection(m.strConnXLDB)
                If ConnXL.State = ConnectionState.Closed Then
                    ConnXL.Open()
                End If

                Dim cmd As OleDbCommand = New OleDbCommand(sql, ConnXL)

                Dim rst As OleDbDataReader
                rst = cmd.ExecuteReader()
                rst.Read()

                ' If the lower row is found but the upper is not, txtAgeExtraRate is left showing
                ' the lower-band rate.
                If rst.HasRows Then

                    ExRate = rst.Item("ExtraPrm")
                    txtAgeExtraRate.Text = ExRate
                    Dim ExtraRateB As Double = txtAgeExtraRate.Text
                    cmd.Dispose()
                    cmd = Nothing
                    ConnXL.Close()
                    ConnXL.Dispose()
                    ConnXL = Nothing
                    Dim AVD As Decimal = 0.0
                    ' This is the per-year step across the five-year band. With lower rate 2.0 and
                    ' upper rate 3.0, the step is 0.2.
                    AVD = (Val(ExtraRateB) - Val(ExtraRateA)) / 5

                    ' This is the number of years above the band start: term 17 minus 15 gives 2.
                    Dim AVDA As Decimal = Val(ComboPolTerm.Text) - Val(polTermMinusFive)

                    ' Continuing the example, 2.0 + 2 × 0.2 = 2.4.
                    txtAgeExtraRate.Text = Val(ExtraRateA) + (AVDA * AVD)
                    ' The interpolated rate is raised to at least 1.5, even when both table rates
                    ' are lower.
                    If Val(txtAgeExtraRate.Text) < 1.5 Then
                        txtAgeExtraRate.Text = "1.50"
                    End If

                    ' The floored value shown in the box is the one stored before
                    ' m.TransferAgeExtraToForm3 is called.
                    m.AgeExtraRate = Val(txtAgeExtraRate.Text)
                    m.TransferAgeExtraToForm3()


                Else
                    rst.Close()
                    cmd.Dispose()
                    ConnXL.Close()
                    ConnXL.Dispose()
                End If

            Else
                rst3.Close()
                cmd3.Dispose()
                ConnXL3.Close()
                ConnXL3.Dispose()
            End If

        Else

            ' Both rates are reset first, so a term with no matching row yields 0.
            ExRate = 0.0
            m.AgeExtraRate = 0.0
            Dim sql3 As String = "select extraprm from AgeExtraRates where polterm = " & Val(ComboPolTerm.Text) & " and plan=" & Val(txtPlanCode.Text) & " and age=" & Val(txtEntryAge.Text)

            Dim ConnXL3 = New OleDbConnection(m.strConnXLDB)
            If ConnXL3.State = ConnectionState.Closed Then
                ConnXL3.Open()
            End If
            Dim cmd3 As OleDbCommand = New OleDbCommand(sql3, ConnXL3)

            Dim rst3 As OleDbDataReader
            rst3 = cmd3.ExecuteReader()
            rst3.Read()

            If rst3.HasRows Then

                ExRate = rst3.Item("ExtraPrm")

            End If


            ' The 1.5 floor applies only to positive rates: 1.2 becomes 1.5, while 0 (or no row
            ' found) stays 0.
            If ExRate > 0 And ExRate < 1.5 Then
                ExRate = 1.5
            End If
            txtAgeExtraRate.Text = ExRate
            m.AgeExtraRate = Val(txtAgeExtraRate.Text)
            m.TransferAgeExtraToForm3()
            ConnXL3.Close()

        End If

    End Sub
    ''' <summary>
    ''' The first key release switches the box to upper case, and keys typed after that are entered
    ''' in capitals.
    ''' </summary>
    Private Sub txtLA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLA.KeyUp
        txtLA.CharacterCasing = CharacterCasing.Upper
    End Sub
    Private Sub txtLA2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLA2.KeyUp
        txtLA2.CharacterCasing = CharacterCasing.Upper
    End Sub
    ''' <summary>
    ''' Lets through backspace (code 8) and the digits 0 to 9 (codes 48 to 57). Setting Handled
    ''' discards any other key, so the entry age can hold only whole numbers.
    ''' </summary>
    Private Sub txtEntryAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEntryAge.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txtEntryAge2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEntryAge2.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' txtSA, txtPrm, txtMatAmt, txtBonusRate and txtLArate use the same digits-and-backspace
    ''' filter, so a decimal point or minus sign cannot be typed into any of them.
    ''' </summary>
    Private Sub txtSA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSA.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txtPrm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrm.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txtMatAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMatAmt.KeyPress

        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txtBonusRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBonusRate.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txtLArate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLArate.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' InputcountRows must run first because it sets Inputcount, which is then shown as the next
    ''' serial number.
    ''' </summary>
    Private Sub NextCR()
        InputcountRows()
        txtLA01CSRNO.Text = Inputcount
    End Sub
    ''' <summary>
    ''' The IRR box is visible only while the checkbox is ticked.
    ''' </summary>
    Private Sub CBirr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBirr.CheckedChanged
        If CBirr.Checked Then
            txtIRR.Visible = True
        Else
            txtIRR.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The count is checked before Max(CSRNo) is used. On an empty table Max returns NULL, and
    ''' converting that to a number would fail. An empty table gives 1; otherwise the result is the
    ''' highest CSRNo plus 1, so a maximum of 41 gives 42. If the read returns nothing, Inputcount
    ''' keeps its old value.
    ''' </summary>
    Private Sub InputcountRows()
        Dim strSQL As String
        Dim Cnt As OleDbConnection
        Dim Cmd As OleDbCommand
        Dim Cell1 As OleDbDataReader
        Dim iCnt As Integer
        Cnt = New OleDbConnection(m.strConnAgent)
        If Cnt.State = ConnectionState.Closed Then
            Cnt.Open()
        End If
        strSQL = "select count(*), Max(CSRNo) from InputToPresentation"

        Cmd = New OleDbCommand(strSQL, Cnt)
        Cell1 = Cmd.ExecuteReader
        If Cell1.Read Then
            If Cell1.HasRows Then
                ' Prefixing the value with "" turns a null field into text before it is converted.
                iCnt = CStr("" & Cell1.Item(0))
                If iCnt = 0 Then
                    Inputcount = 1
                Else
                    Inputcount = CDbl(CStr("" & Cell1.Item(1))) + 1
                End If
            End If

        End If
        Cell1.Close()
        Cell1 = Nothing
        Cmd.Dispose()
        Cmd = Nothing
        Cnt.Close()
        Cnt.Dispose()
        Cnt = Nothing


    End Sub
    ''' <summary>
    ''' Shows the Search form without closing this one.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Search.Show()
    End Sub
    ''' <summary>
    ''' Reads the amounts in columns 3 to 8 of D1 row 6 and works out tax on each, rounded to a
    ''' whole number. The tax is added back into row 6 and written to row 5, with the label "Service
    ''' Tax" in column 1 and "0" in column 2. If any step raises an error, the rest is skipped, so
    ''' cells already written keep their new values.
    ''' </summary>
    Private Sub ServiceTaxCal()
        On Error GoTo L0
        Dim EDC2Con As String = D1.Item(3, 6).Value
        Dim EDCCon As String = D1.Item(4, 6).Value
        Dim ESCon As String = D1.Item(5, 6).Value
        Dim oneTConCon As String = D1.Item(6, 6).Value
        Dim oneTConStCon As String = D1.Item(7, 6).Value
        Dim SBCCon As String = D1.Item(8, 6).Value

        Dim servaxRate As Double = 0
        ' Plan codes 164, 190, 822, 823, 043 and 43 use 0.14; every other plan uses 0.03625.
        If txtPlanCode.Text = "164" Or txtPlanCode.Text = "190" Or txtPlanCode.Text = "822" Or txtPlanCode.Text = "823" Or txtPlanCode.Text = "043" Or txtPlanCode.Text = "43" Then
            servaxRate = 0.14
        Else
            servaxRate = 0.03625
        End If
        ' Math.Round uses banker's rounding, so 10000 × 0.03625 = 362.5 rounds to 362 and row 6
        ' becomes 10362.
        Dim EDC2ST As String = Math.Round(Val(EDC2Con) * servaxRate)
        Dim EDCST As String = Math.Round(Val(EDCCon) * servaxRate)
        Dim ESST As String = Math.Round(Val(ESCon) * servaxRate)
        Dim oneTConSt As String = Math.Round(Val(oneTConCon) * servaxRate)
        Dim oneTConStStCon As String = Math.Round(Val(oneTConStCon) * servaxRate)
        Dim SBCST As String = Math.Round(Val(SBCCon) * servaxRate)

        D1.Item(3, 6).Value = CStr(Val(EDC2Con) + Val(EDC2ST))
        D1.Item(4, 6).Value = CStr(Val(EDCCon) + Val(EDCST))
        D1.Item(5, 6).Value = CStr(Val(ESCon) + Val(ESST))
        D1.Item(6, 6).Value = CStr(Val(oneTConCon) + Val(oneTConSt))
        D1.Item(7, 6).Value = CStr(Val(oneTConStCon) + Val(oneTConStStCon))
        D1.Item(8, 6).Value = CStr(Val(SBCCon) + Val(SBCST))

        D1.Item(1, 5).Value = "Service Tax"
        D1.Item(2, 5).Value = "0"

        D1.Item(3, 5).Value = EDC2ST
        D1.Item(4, 5).Value = EDCST
        D1.Item(5, 5).Value = ESST
        D1.Item(6, 5).Value = oneTConSt
        D1.Item(7, 5).Value = oneTConStStCon
        D1.Item(8, 5).Value = SBCST

        Dim servaxRateForTXT As Double = servaxRate

        ' The box shows a percentage: 0.14 shows 14 and 0.03625 shows 3.625.
        txtSerTax.Text = servaxRateForTXT * 100

        ' Every row except the last is set to black text.
        For i As Integer = 0 To D1.Rows.Count - 2
            D1.Rows(i).DefaultCellStyle.ForeColor = Color.Black
        Next

L0:

    End Sub
    ''' <summary>
    ''' Subtracts the row 5 tax amounts from row 6 and then blanks row 5. This restores the pre-tax
    ''' figures exactly only while row 5 still holds what ServiceTaxCal wrote. As in ServiceTaxCal,
    ''' an error skips the remaining steps.
    ''' </summary>
    Private Sub ServiceTaxback()
        On Error GoTo L0
        Dim EDC2ST As String = D1.Item(3, 5).Value
        Dim EDCST As String = D1.Item(4, 5).Value
        Dim ESST As String = D1.Item(5, 5).Value
        Dim oneTConSt As String = D1.Item(6, 5).Value
        Dim oneTConStSt As String = D1.Item(7, 5).Value
        Dim SBCST As String = D1.Item(8, 5).Value


        Dim EDC2Con As String = D1.Item(3, 6).Value
        Dim EDCCon As String = D1.Item(4, 6).Value
        Dim ESCon As String = D1.Item(5, 6).Value
        Dim oneTConCon As String = D1.Item(6, 6).Value
        Dim oneTConStCon As String = D1.Item(7, 6).Value
        Dim SBCCon As String = D1.Item(8, 6).Value

        D1.Item(3, 6).Value = CStr(Val(EDC2Con) - Val(EDC2ST))
        D1.Item(4, 6).Value = CStr(Val(EDCCon) - Val(EDCST))
        D1.Item(5, 6).Value = CStr(Val(ESCon) - Val(ESST))
        D1.Item(6, 6).Value = CStr(Val(oneTConCon) - Val(oneTConSt))
        D1.Item(7, 6).Value = CStr(Val(oneTConStCon) - Val(oneTConStSt))
        D1.Item(8, 6).Value = CStr(Val(SBCCon) - Val(SBCST))


        D1.Item(1, 5).Value = ""
        D1.Item(2, 5).Value = ""
        D1.Item(3, 5).Value = ""
        D1.Item(4, 5).Value = ""
        D1.Item(5, 5).Value = ""
        D1.Item(6, 5).Value = ""
        D1.Item(7, 5).Value = ""
        D1.Item(8, 5).Value = ""


        txtSerTax.Text = 0

        For i As Integer = 0 To D1.Rows.Count - 2
            D1.Rows(i).DefaultCellStyle.ForeColor = Color.Black
        Next


L0:

    End Sub
    ''' <summary>
    ''' CheckedChanged fires only when the state changes, so adding and removing tax always
    ''' alternate.
    ''' </summary>
    Private Sub SerTax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SerTax.CheckedChanged
        If SerTax.Checked Then
            ServiceTaxCal()
        Else
            ServiceTaxback()
        End If
    End Sub
    ''' <summary>
    ''' Builds an ALTER TABLE ... ADD COLUMN statement from the table name, column name and type
    ''' exactly as given, and runs it on its own connection.
    ''' </summary>
    Private Sub createFelds(ByVal TableName As String, ByVal ColumnName As String, ByVal FieldType As String)
        Dim ConnSh As OleDbConnection = New OleDbConnection(m.strConnAgent)
        If ConnSh.State = ConnectionState.Closed Then
            ConnSh.Open()
        End If
        Dim StrSQ As String = "Alter Table " & TableName & " ADD COLUMN " & ColumnName & " " & FieldType & ""
        Dim CmdNew As OleDbCommand = New OleDbCommand("" & StrSQ & "", ConnSh)
        Dim ResultNew As OleDbDataReader = CmdNew.ExecuteReader
        ResultNew.Close()
        ResultNew = Nothing
        CmdNew.Dispose()
        CmdNew = Nothing
        ConnSh.Close()
        ConnSh.Dispose()
        ConnSh = Nothing
    End Sub
    ''' <summary>
    ''' Loads InputToPresentation into a DataSet table named "AgencyMaster" only to count its
    ''' columns. The data adapter opens and closes the connection itself.
    ''' </summary>
    Private Sub AddFieldsInAccess()
        Dim conn1 As OleDbConnection = New OleDbConnection(u.strConnAgent)
        Dim ds1 As DataSet = New DataSet()
        Dim dt As DataTable = New DataTable
        Dim dt1 As DataTable = New DataTable
        Dim dcom1 As OleDbDataAdapter = New OleDbDataAdapter("select * from InputToPresentation", conn1)
        dcom1.Fill(ds1, "AgencyMaster")
        dt1 = ds1.Tables("AgencyMaster")

        Dim colCount As Integer = dt1.Columns.Count

        ' Columns are added only when the count is exactly 85. Adding six raises it to 91, so
        ' later runs skip this block.
        If colCount = 85 Then
            Dim arr2(9) As String
            arr2(0) = "STYlyPremium"
            arr2(1) = "STHlyPremium"
            arr2(2) = "STQlyPremium"
            arr2(3) = "STMlyECSPremium"
            arr2(4) = "STMlyORDPremium"
            arr2(5) = "STSinglePremium"
            ' Only the first six array slots are filled, and each one becomes an int column.
            For a As Integer = 0 To 5
                createFelds("InputToPresentation", arr2(a), "int")
            Next
        End If
    End Sub
    ''' <summary>
    ''' ShowPlans is skipped while the entry age is empty.
    ''' </summary>
    Private Sub Comsex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comsex.SelectedIndexChanged
        If txtEntryAge.Text = "" Then Exit Sub
        ShowPlans()
    End Sub
End Class
