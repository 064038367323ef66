' Builds a year-by-year benefit table for a customer and a dependent, copies a 100-entry array,
' and works out return figures and column totals for the grid D1. CreateBenefitFile114 first calls
' CleanBenefitSheetForDependentsin114. It then loops once per year from the dependent's entry age
' up to 100. Each year it derives a lump sum from the sum assured, looks up two rates with
' parameterized OleDb queries, and inserts one row into BenefitSheetForDependentin114. dototals
' picks an IRR routine by plan code and payment mode, writes IRR to txtIRR, and then fills row 6
' of D1 with the sums of columns 2 to 8.
Imports System.Data.OleDb

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    Private Sub CreateBenefitFile114()
        ' 1 CleanBenefitSheetForDependentsin114
        CleanBenefitSheetForDependentsin114()
        Dim xdependentage As Integer

        ' Sets the number of yearly rows. An entry age of 40 gives 60, so ctr runs from 1 to 60.
        ' An entry age of 100 or more gives zero or less, and the sub exits before any insert.
        ' Empty text is read by Val as 0, which gives 100 rows.
        xdependentage = (100 - Val(txtEntryAge2.Text))

        Dim ctr As Integer
        ctr = 0

        Dim lumpsum As Double
        lumpsum = 0
        Dim spa As Double
        spa = 100
        Dim luxx As Integer
        luxx = 0

' Loop head. Each pass handles year ctr, inserts one row and jumps back here, and the check below
' is the only way out.
Rpt78Next:
        If ctr >= xdependentage Then Exit Sub
        ctr = ctr + 1
        ' Once ctr plus NBD reaches 66, the year multiplier freezes at 65 minus NBD, so the lump
        ' sum stops growing. For example, with SA 100000 and NBD 60, ctr 5 gives 100000 +
        ' 100*4*100000/1000 = 140000, and ctr 6 and every later year give 150000.
        If (ctr + Val(txtNBD.Text)) >= 66 Then
            luxx = 65 - Val(txtNBD.Text)
            lumpsum = (Val(txtSA.Text) + (spa * luxx * (Val(txtSA.Text)) / 1000))
        Else
            ' Before that point the lump sum grows by a tenth of the sum assured each year. SA
            ' 100000 at ctr 3 gives 100000 + 100*2*100000/1000 = 120000.
            lumpsum = (Val(txtSA.Text) + ((spa) * (ctr - 1) * (Val(txtSA.Text)) / 1000))
        End If
        Dim lumpsump3 As Double
        ' One fifth of the lump sum, rounded, is stored as lumpsumpayment, and the 0.8 share
        ' becomes pensionpurchaseprice below. With 120000 these are 24000 and 96000.
        lumpsump3 = Math.Round(lumpsum * 0.2)

        ' >>>>>>TO GET THE PENSION RATE AND ADDITION RATE #####################

        Dim assurunce As Double
        Dim pensionpurchaseprice As Double
        Dim pensiionrateinstallment As Double
        Dim pensiionrateadditioninstallment As Double
        Dim pensionagecustomer As Integer
        Dim strConsult As String
        Dim Opbspr7 As OleDbConnection
        Dim cmdbspr8 As OleDbCommand
        Dim drbspr8 As OleDbDataReader
        Dim strConsult9 As String
        Dim Opbspr9 As OleDbConnection
        Dim cmdbspr10 As OleDbCommand
        Dim drbspr10 As OleDbDataReader

        ' The dependent's age in year ctr, which is the entry age in year 1. It is clamped to 30
        ' to 84 before it is used as the lookup key.
        pensionagecustomer = Val(txtEntryAge2.Text) + ctr - 1
        pensionpurchaseprice = Math.Round(lumpsum * 0.8)
        If pensionagecustomer < 30 Then pensionagecustomer = 30
        If pensionagecustomer > 84 Then pensionagecustomer = 84
        pensiionrateinstallment = 0
        pensiionrateadditioninstallment = 0
        ' The pension rate is keyed by age alone, with type 4 and mode M fixed in the SQL. OleDb
        ' binds the single ? by position, so the parameter name has no effect.
        strConsult = "select PensionRate from JeevanSeltavexFinalTable810 where pensiontype = 4 and pensionmode='" & "M" & "'" & " and age = ?"
        Opbspr7 = New OleDbConnection(m.strConnXLDB)

        If Opbspr7.State = ConnectionState.Open Then
            Opbspr7.Close()
        End If
        Opbspr7.Open()
        cmdbspr8 = New OleDbCommand(strConsult, Opbspr7)
        cmdbspr8.Parameters.AddWithValue("@age", pensionagecustomer)
        drbspr8 = cmdbspr8.ExecuteReader()
        ' Only the first matching row is used. When none matches, the rate stays 0 and the
        ' assurance rests on the addition rate alone.
        drbspr8.Read()
        If drbspr8.HasRows Then
            pensiionrateinstallment = drbspr8("PensionRate")
        End If
        Opbspr7.Close()
        Opbspr7.Dispose()
        Opbspr7 = Nothing
        cmdbspr8.Dispose()
        cmdbspr8 = Nothing
        ' The addition rate comes from the row whose from/to band contains the purchase price.
        ' Both placeholders receive that same price, in the order they are added.
        strConsult9 = "select PensionRateAddition from Plan810RateAdditions where pensionpurchasepricefrom <= ?  and pensionpurchasepriceto >= ? and pensionmode='" & "M" & "'"
        Opbspr9 = New OleDbConnection(m.strConnXLDB)

        If Opbspr9.State = ConnectionState.Open Then
            Opbspr9.Close()
        End If

        Opbspr9.Open()
        cmdbspr10 = New OleDbCommand(strConsult9, Opbspr9)
        cmdbspr10.Parameters.AddWithValue("@pricefrom", pensionpurchaseprice)
        cmdbspr10.Parameters.AddWithValue("@priceto", pensionpurchaseprice)
        drbspr10 = cmdbspr10.ExecuteReader()
        drbspr10.Read()
        If drbspr10.HasRows Then
            pensiionrateadditioninstallment = drbspr10("PensionRateaddition")
        End If
        Opbspr9.Close()

        ' Assurance = TXR10 *(Pension Rate+ Pension Rate Addition installment)/12000
        assurunce = pensionpurchaseprice * (pensiionrateinstallment + pensiionrateadditioninstallment) / 12000
        assurunce = Math.Round(assurunce)
        ' >>>>>>TO GET THE PENSION RATE AND ADDITION RATE #####################

        Dim zzcustage As Integer
        Dim zzdependentage As Integer
        ' The customer's age in year ctr, capped at 100. The dependent's age on the next line is
        ' not capped.
        zzcustage = Val(txtEntryAge.Text) + ctr - 1

        If zzcustage > 100 Then zzcustage = 100
        zzdependentage = Val(txtEntryAge2.Text) + ctr - 1
        Dim sq As String
        Dim insertcommand As OleDbCommand
        ' Twelve placeholders, filled strictly in the order of the AddWithValue calls that follow,
        ' because OleDb binds by position and not by name.
        sq = "insert into BenefitSheetForDependentin114(csrno, psrno1, psrno2, customernametitle, customername, dependentnametitle, dependentname, xyear, customerage, dependentage, lumpsumpayment, monthlypensionamount)" _
            & "values(?,?,?,?,?,?,?,?,?,?,?,?)"
        Dim Oppr114 As OleDbConnection
        Oppr114 = New OleDbConnection(m.strConnXLDB)
        If Oppr114.State = ConnectionState.Open Then
            Oppr114.Close()
        End If
        Oppr114.Open()
        insertcommand = New OleDbCommand(sq, Oppr114)
        insertcommand.Parameters.AddWithValue("@csrno", Val(txtLA01CSRNO.Text))
        insertcommand.Parameters.AddWithValue("@psrno1", m.PSRNo1 & "")
        insertcommand.Parameters.AddWithValue("@psrno2", m.PSRNo2 & "")
        insertcommand.Parameters.AddWithValue("@customernametitle", txtNameTitle1.Text)
        insertcommand.Parameters.AddWithValue("@customername", txtLA.Text)
        insertcommand.Parameters.AddWithValue("@dependentnametitle", ComboNameTitle2.Text)
        insertcommand.Parameters.AddWithValue("@dependentname", txtLA2.Text)
        ' xyear is the loop counter, so the rows of one run are numbered from 1 upward.
        insertcommand.Parameters.AddWithValue("@xyear", ctr)
        insertcommand.Parameters.AddWithValue("@customerage", zzcustage)
        insertcommand.Parameters.AddWithValue("@dependentage", zzdependentage)
        insertcommand.Parameters.AddWithValue("@lumpsumpayment", lumpsump3)
        insertcommand.Parameters.AddWithValue("@monthlypensionamount", assurunce)
        insertcommand.ExecuteNonQuery()
        Oppr114.Close()
        Oppr114.Dispose()
        Oppr114 = Nothing

        insertcommand.Dispose()
        insertcommand = Nothing
        ' Jumps back for the next year. The guard at the loop head ends the sub.
        GoTo Rpt78Next

    End Sub
    ''' <summary>
    ''' Copies vals(0) through vals(99) into safeHeaven one element at a time. Both arrays need at
    ''' least 100 entries, or an index exception stops the copy at the first missing one.
    ''' </summary>
    Private Sub DoSave()

        Dim xk As Short
        xk = 0
Nextk:
        If xk >= 100 Then Exit Sub

        safeHeaven(xk) = vals(xk)
        xk = xk + 1
        GoTo Nextk

    End Sub
    Private Sub dototals()

        ' The plan code is compared numerically through Val here. The string tests below match
        ' only the exact text.
        If Val(txtPlanCode.Text) = 14 Or Val(txtPlanCode.Text) = 88 Or Val(txtPlanCode.Text) = 89 Or Val(txtPlanCode.Text) = 90 Or Val(txtPlanCode.Text) = 91 Or Val(txtPlanCode.Text) = 133 Then
            CalIRR()
        End If

        If txtPlanCode.Text = "102" Then
            ' The mode is judged by its first letter. For S, the amount passed to CalIRR_LP is the
            ' value in D1 column 8, row 0, not the form's premium.
            If Mid(ComboMode.Text, 1, 1) <> "S" Then
                CalIRR()
            Else
                Dim x As Double
                x = Val(D1.Item(8, 0).Value)
                CalIRR_LP(Val(ComboPolTerm.Text), x, Val(txtMatAmt.Text), Val(ComboPPT.Text))
                ' IRR is copied into the text box right after the call, so the routine's result
                ' must already be in IRR by then.
                txtIRR.Text = IRR
            End If
        End If

        If txtPlanCode.Text = "165" Then
            CalIRR()
        End If

        If txtPlanCode.Text = "175" Then
            CalIRR175()
        End If

        If Val(txtPlanCode.Text) = 48 Then

            If Mid(ComboMode.Text, 1, 1) = "S" Then
                Dim x As Double
                x = Val(D1.Item(8, 0).Value)
                CalIRR_LP(Val(ComboPolTerm.Text), x, Val(txtMatAmt.Text), Val(ComboPPT.Text))
                txtIRR.Text = IRR
            Else
                Dim txr10 As Double
                txr10 = 0
                Dim dddMode As Integer
                ' The first letter sets how many premiums fall in a year: Y and S give 1, H gives
                ' 2, Q gives 4 and M gives 12. Any other letter, lowercase included, leaves
                ' dddMode at 0 and the annual premium at 0.
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    dddMode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    dddMode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    dddMode = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    dddMode = 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    dddMode = 12
                End If

                ' Example: a premium of 5000 in mode M gives 60000, so txr1 is 60000, below the
                ' 100000 cap. With SA 1000000 and a rate of 10 from cmbTXR03, txr03 is 6000, and
                ' 54000 goes to CalIRR_LP.
                txr10 = Val(txtPrm.Text) * dddMode
                Dim txr1 As Double
                Dim txr02 As Double
                Dim txr03 As Double
                txr1 = txr10
                If txr1 > 100000 Then txr1 = 100000
                txr02 = Val(cmbTXR03.Text)
                ' The percentage is dropped when ten times the annual premium exceeds the sum
                ' assured. An annual premium of 48000 with SA 400000 gives 480000, which is above
                ' 400000, so nothing is deducted.
                If (txr10 * 10) > Val(txtSA.Text) Then txr02 = 0
                txr03 = Math.Round(txr1 * txr02 / 100)
                txr10 = txr10 - txr03
                If txr1 > 100000 Then txr1 = 100000

                CalIRR_LP(Val(ComboPolTerm.Text), txr10, Val(txtMatAmt.Text), Val(ComboPPT.Text))
                txtIRR.Text = IRR
            End If

        End If

        If Val(txtPlanCode.Text) = 103 Then


            Dim txr10 As Double
            Dim dddMode As Integer
            txr10 = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                dddMode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                dddMode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                dddMode = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                dddMode = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                dddMode = 12
            End If

            txr10 = Val(txtPrm.Text) * dddMode
            Dim txr1 As Double
            Dim txr02 As Double
            Dim txr03 As Double
            txr1 = txr10
            If txr1 > 100000 Then txr1 = 100000
            txr02 = Val(cmbTXR03.Text)

            If (txr10 * 10) > Val(txtSA.Text) Then txr02 = 0
            txr03 = Math.Round(txr1 * txr02 / 100)
            txr10 = txr10 - txr03
            If txr1 > 100000 Then txr1 = 100000

            ' Uses the same net annual premium as plan 48, but CalIRR_103 gets the sum assured as
            ' its fourth argument instead of the paying term.
            CalIRR_103(Val(ComboPolTerm.Text), txr10, Val(txtMatAmt.Text), Val(txtSA.Text))
            txtIRR.Text = IRR
        End If

        If Val(txtPlanCode.Text) = 149 Then


            Dim txr10 As Double
            Dim dddMode As Integer
            txr10 = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                dddMode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                dddMode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                dddMode = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                dddMode = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                dddMode = 12
            End If

            txr10 = Val(txtPrm.Text) * dddMode
            Dim txr1 As Double
            Dim txr02 As Double
            Dim txr03 As Double
            txr1 = txr10
            If txr1 > 100000 Then txr1 = 100000
            txr02 = Val(cmbTXR03.Text)

            If (txr10 * 10) > Val(txtSA.Text) Then txr02 = 0
            txr03 = Math.Round(txr1 * txr02 / 100)
            txr10 = txr10 - txr03

            ' Plan 149 also passes txtNBD as a fifth argument.
            CalIRR_149(Val(ComboPolTerm.Text), txr10, Val(txtMatAmt.Text), Val(txtSA.Text), Val(txtNBD.Text))
            txtIRR.Text = IRR
        End If


        If Val(txtPlanCode.Text) = 162 Then

            ' The S test here ignores case through UCase, while the multiplier tests inside remain
            ' case-sensitive.
            If Not (UCase(Mid(ComboMode.Text, 1, 1)) = "S") Then

                Dim txr10 As Double
                Dim dddMode As Integer
                txr10 = 0
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    dddMode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    dddMode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    dddMode = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    dddMode = 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    dddMode = 12
                End If

                txr10 = Val(txtPrm.Text) * dddMode
                Dim txr1 As Double
                Dim txr02 As Double
                Dim txr03 As Double
                txr1 = txr10
                If txr1 > 100000 Then txr1 = 100000
                txr02 = Val(cmbTXR03.Text)
                If (txr10 * 10) > Val(txtSA.Text) Then txr02 = 0
                txr03 = Math.Round(txr1 * txr02 / 100)
                txr10 = txr10 - txr03
                If txr1 > 100000 Then txr1 = 100000

                CalIRR_LP(Val(ComboPolTerm.Text), txr10, Val(txtMatAmt.Text), Val(ComboPPT.Text))
                txtIRR.Text = IRR
            Else
                Dim x As Double
                x = Val(D1.Item(8, 0).Value)
                CalIRR_LP(Val(ComboPolTerm.Text), x, Val(txtMatAmt.Text), Val(ComboPPT.Text))
                txtIRR.Text = IRR
            End If



        End If

        ' Plan 168 follows the same two branches as plan 162.
        If Val(txtPlanCode.Text) = 168 Then

            If Not (UCase(Mid(ComboMode.Text, 1, 1)) = "S") Then

                Dim txr10 As Double
                Dim dddMode As Integer
                txr10 = 0
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    dddMode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                    dddMode = 1
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    dddMode = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    dddMode = 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    dddMode = 12
                End If

                txr10 = Val(txtPrm.Text) * dddMode
                Dim txr1 As Double
                Dim txr02 As Double
                Dim txr03 As Double
                txr1 = txr10
                If txr1 > 100000 Then txr1 = 100000
                txr02 = Val(cmbTXR03.Text)

                If (txr10 * 10) > Val(txtSA.Text) Then txr02 = 0
                txr03 = Math.Round(txr1 * txr02 / 100)
                txr10 = txr10 - txr03
                If txr1 > 100000 Then txr1 = 100000

                CalIRR_LP(Val(ComboPolTerm.Text), txr10, Val(txtMatAmt.Text), Val(ComboPPT.Text))
                txtIRR.Text = IRR
            Else
                Dim x As Double
                x = Val(D1.Item(8, 0).Value)
                CalIRR_LP(Val(ComboPolTerm.Text), x, Val(txtMatAmt.Text), Val(ComboPPT.Text))
                txtIRR.Text = IRR
            End If


        End If

        ' Fixes the grid at seven rows: rows 0 to 5 hold values and row 6 receives the totals.
        D1.RowCount = 7
        Dim noofrow As Integer
        Dim xq As Integer
        Dim bn As Integer
        Dim sum As Double

        xq = 0
        bn = 0
        sum = 0

        For bn = 2 To 8 Step 1
            ' RowCount minus 2 is 5, so rows 0 through 5 are summed and the totals row itself is
            ' left out.
            noofrow = D1.RowCount - 2
            For xq = 0 To noofrow Step 1
                ' DBNull cells are skipped. Other cells go through Val, so non-numeric text adds
                ' 0.
                If Not IsDBNull(D1.Item(bn, xq).Value) Then
                    sum = sum + Val(D1.Item(bn, xq).Value)
                End If
            Next
            D1.Item(bn, 6).Value = sum
            ' Resets the running sum so each column's total starts from zero.
            sum = 0
        Next

    End Sub

End Class
