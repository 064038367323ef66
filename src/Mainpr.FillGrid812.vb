' Computes the premium grid D1 from the form's sum assured, terms, mode and entry age. It first
' clears the editable cells and corrects the sum assured to the mode's minimum and to a multiple
' of 5000. It then reads one tabular rate per thousand from an OLE DB table and fills row 0 with
' per-instalment premiums, or a single premium in column 8 for mode "S". Row 1 is a second cover,
' priced at 1 per thousand and capped at 5,000,000. It is zeroed unless its checkbox is ticked and
' the ages allow it. dototals is called after each row changes.
Imports System.Data.OleDb
Imports System.Management
Imports System.Security.Cryptography
Imports PdfSharp.Drawing
Imports PdfSharp
Imports PdfSharp.Pdf
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    Private Sub FillGrid812()
        ' D1.Item takes (column, row). Column 2 of row 1 is cleared here, but rows 2 to 4 are
        ' cleared in every column from 2 to 7.
        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False

        D1.Item(2, 2).Value = 0
        D1.Item(2, 3).Value = 0
        D1.Item(2, 4).Value = 0
        D1.Item(3, 2).Value = 0
        D1.Item(3, 3).Value = 0
        D1.Item(3, 4).Value = 0
        D1.Item(4, 2).Value = 0
        D1.Item(4, 3).Value = 0
        D1.Item(4, 4).Value = 0
        D1.Item(5, 2).Value = 0
        D1.Item(5, 3).Value = 0
        D1.Item(5, 4).Value = 0
        D1.Item(6, 2).Value = 0
        D1.Item(6, 3).Value = 0
        D1.Item(6, 4).Value = 0
        D1.Item(7, 2).Value = 0
        D1.Item(7, 3).Value = 0
        D1.Item(7, 4).Value = 0

        Dim PolTerm, PPT, NBD As Integer

        'Calculate gross annual premium ,half yearly premium ,quaterly premium and monthly premium
        Dim PlanCode, mode As String
        PlanCode = txtPlanCode.Text
        PolTerm = Val(ComboPolTerm.Text)
        PPT = Val(ComboPPT.Text)
        mode = Mid(ComboMode.Text, 1, 1)
        NBD = 0
        Dim SA, GAP, Amt, Freq, hyp, qap, map, rwp, Extra, Rate As Double

        ' The first letter of the mode picks the minimum. For example, mode "S" with 120000
        ' becomes 150000, and any other mode with 80000 becomes 100000.
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            If (Val(txtSA.Text) < 150000) Then
                txtSA.Text = "150000"
                MsgBox("Sum Assured altered to minimum of 1,50,000", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, m.strCompany)
            End If
        Else
            If (Val(txtSA.Text) < 100000) Then
                txtSA.Text = "100000"
                MsgBox("Sum Assured altered to minimum of 1,00,000", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, m.strCompany)
            End If
        End If

        ' Rounds down. 123456 Mod 5000 is 3456, so the text becomes 120000. This runs after the
        ' minimum check, so the result never falls below the minimum.
        If ((Val(txtSA.Text) Mod 5000) > 0) Then
            txtSA.Text = Val(txtSA.Text) - (Val(txtSA.Text) Mod 5000)
            MsgBox("SA made multiple of 5000", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, m.strCompany)
        End If

        SA = Val(txtSA.Text)
        ' Copies the corrected sum assured back to the grid, because column 2 of row 0 was loaded
        ' before the correction.
        D1.Item(2, 0).Value = txtSA.Text
        GAP = 0
        NBD = Val(txtNBD.Text)

        Dim dsinstmnt As OleDbDataReader
        Dim mycmd As OleDbCommand
        Dim strSQL As String
        ' The lookup key is policy term, premium term and entry age taken from txtNBD. A value of
        ' 0 is used when a combo or text is not numeric.
        strSQL = "select tprate from TPrates812 where  polterm =" & PolTerm & " and prmterm =" & PPT & " and entryage=" & NBD
        Dim strcon2 As OleDbConnection
        strcon2 = New OleDbConnection(m.strConnXLDB)
        If (strcon2.State) = ConnectionState.Open Then
            strcon2.Close()
        End If
        strcon2.Open()
        mycmd = New OleDbCommand(strSQL, strcon2)
        dsinstmnt = mycmd.ExecuteReader
        dsinstmnt.Read()
        ' TPrate is a class-level field, so it stays 0 when no row matches. All row 0 premiums
        ' then come only from the discount and any extra.
        TPrate = 0
        If dsinstmnt.HasRows Then
            TPrate = dsinstmnt("tprate")
        End If
        strcon2.Close()
        strcon2.Dispose()
        strcon2 = Nothing
        mycmd.Dispose()
        mycmd = Nothing

        ' The frequency and rebate chosen here are reassigned for each column below. In the "S"
        ' branch Rate is set back to 0.
        hyp = 0
        If (Mid(ComboMode.Text, 1, 1) = "Y") Then
            hyp = 1
        ElseIf (Mid(ComboMode.Text, 1, 1) = "S") Then
            hyp = 1
        ElseIf (Mid(ComboMode.Text, 1, 1) = "H") Then
            hyp = 2
        ElseIf (Mid(ComboMode.Text, 1, 1) = "Q") Then
            hyp = 4
        ElseIf (Mid(ComboMode.Text, 1, 1) = "M") Then
            hyp = 12
        End If

        Rate = 0
        If (Mid(ComboMode.Text, 1, 1) <> "Y") Then
            Rate = If(Mid(ComboMode.Text, 1, 1) = "H", 1, 0)
        Else
            Rate = 2
        End If
        ' Rebate per thousand for large covers. It is 2 for instalment modes and 5 for single
        ' premium, and only when SA is at least 300000.
        Dim discrate As Double = 0
        If (Mid(ComboMode.Text, 1, 1) <> "S") Then
            discrate = If(SA >= 300000, 2, 0)
        Else
            discrate = If(SA >= 300000, 5, 0)
        End If

        ' Each instalment column uses its own mode rebate percentage and divisor. With TPrate 50
        ' and SA 300000: yearly is (50-1-2)*300 = 14100. Half-yearly is (50-0.5-2)*300/2 = 7125.
        ' Quarterly is (50-2)*300/4 = 3600, and monthly is 14400/12 = 1200.
        If (Mid(ComboMode.Text, 1, 1) <> "S") Then
            hyp = 1
            Rate = 2
            Amt = ((TPrate - ((TPrate * Rate) / 100) - discrate) * SA) / 1000
            ' The age extra per thousand is added before dividing by the frequency, so every
            ' instalment carries its share. A non-numeric rate is ignored.
            If CBageExtraPrm.Checked = True Then
                If txtAgeExtraRate.Text <> "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        Amt = Amt + (SA * Val(txtAgeExtraRate.Text)) / 1000
                    End If
                End If
            End If
            Amt = Amt / hyp
            Amt = Math.Round(Amt)
            D1.Item(3, 0).Value = Amt
            hyp = 2
            Rate = 1
            Amt = ((TPrate - ((TPrate * Rate) / 100) - discrate) * SA) / 1000
            If CBageExtraPrm.Checked = True Then
                If txtAgeExtraRate.Text <> "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        Amt = Amt + (SA * Val(txtAgeExtraRate.Text)) / 1000
                    End If
                End If
            End If
            Amt = Amt / hyp
            Amt = Math.Round(Amt)
            D1.Item(4, 0).Value = Amt
            hyp = 4
            Rate = 0
            Amt = ((TPrate - ((TPrate * Rate) / 100) - discrate) * SA) / 1000
            If CBageExtraPrm.Checked = True Then
                If txtAgeExtraRate.Text <> "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        Amt = Amt + (SA * Val(txtAgeExtraRate.Text)) / 1000
                    End If
                End If
            End If
            Amt = Amt / hyp
            Amt = Math.Round(Amt)
            D1.Item(5, 0).Value = Amt
            hyp = 12
            Rate = 0
            Amt = ((TPrate - ((TPrate * Rate) / 100) - discrate) * SA) / 1000
            If CBageExtraPrm.Checked = True Then
                If txtAgeExtraRate.Text <> "" Then
                    If IsNumeric(txtAgeExtraRate.Text) Then
                        Amt = Amt + (SA * Val(txtAgeExtraRate.Text)) / 1000
                    End If
                End If
            End If
            Amt = Amt / hyp
            Amt = Math.Round(Amt)
            D1.Item(6, 0).Value = Amt
            dototals()
        Else
            ' Single premium gets no mode rebate. Every instalment column, including column 7, is
            ' zeroed so that only column 8 counts in the totals.
            Rate = 0
            Amt = ((TPrate - ((TPrate * Rate) / 100) - discrate) * SA) / 1000
            Amt = Math.Round(Amt)
            D1.Item(3, 0).Value = 0
            D1.Item(4, 0).Value = 0
            D1.Item(5, 0).Value = 0
            D1.Item(6, 0).Value = 0
            D1.Item(7, 0).Value = 0
            D1.Item(8, 0).Value = Amt
            dototals()
        End If


        ' Row 1 is never offered with single premium. Its checkbox is cleared before the checks
        ' below.
        If (Mid(ComboMode.Text, 1, 1) = "S") Then
            D1.Item(0, 1).Value = False
        End If

        Amt = D1.Item(2, 1).Value

        ' Either age under 18 also unticks row 1, so the first branch below zeroes it.
        If (Val(txtNBD.Text) < 18) Or (Val(txtLBD.Text) < 18) Then
            D1.Item(0, 1).Value = False
        End If

        If (D1.Item(0, 1).Value = False) Then
            Amt = 0
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            dototals()

        ElseIf (Mid(mode, 1, 1) = "S") Then
            Amt = 0
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            dototals()

        ElseIf (Val(txtNBD.Text) < 18) Or (Val(txtNBD.Text) > 60) Then
            Amt = 0
            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            dototals()

        ElseIf (D1.Item(0, 1).Value = True) Then
            ' A DBNull amount is treated as 0, so the Val comparisons below do not see a null.
            If (IsDBNull(D1.Item(2, 1).Value)) Then
                D1.Item(2, 1).Value = 0
            End If
            ' An empty amount or one at or above the sum assured defaults to the sum assured,
            ' capped at 5,000,000. The premium is 1 per thousand divided by the frequency.
            If (Val(D1.Item(2, 1).Value) = 0) Then
                Amt = Val(txtSA.Text)
                If Amt > 5000000 Then Amt = 5000000
                D1.Item(2, 1).Value = Amt
                D1.Item(3, 1).Value = Math.Round(Amt * 0.001)
                D1.Item(4, 1).Value = Math.Round((Amt * 0.001) / 2)
                D1.Item(5, 1).Value = Math.Round((Amt * 0.001) / 4)
                D1.Item(6, 1).Value = Math.Round((Amt * 0.001) / 12)
                dototals()
            ElseIf (Val(D1.Item(2, 1).Value) >= Val(txtSA.Text)) Then
                Amt = Val(txtSA.Text)
                If Amt > 5000000 Then Amt = 5000000
                D1.Item(2, 1).Value = Amt
                D1.Item(3, 1).Value = Math.Round(Amt * 0.001)
                D1.Item(4, 1).Value = Math.Round((Amt * 0.001) / 2)
                D1.Item(5, 1).Value = Math.Round((Amt * 0.001) / 4)
                D1.Item(6, 1).Value = Math.Round((Amt * 0.001) / 12)
                dototals()
            ElseIf (Val(D1.Item(2, 1).Value) > 0 And Val(D1.Item(2, 1).Value) < Val(txtSA.Text)) Then
                Amt = Val(D1.Item(2, 1).Value)
                If Amt > 5000000 Then Amt = 5000000
                If Amt < 25000 Then Amt = 0
                If (Amt Mod 5000) > 0 Then Amt = Amt - (Amt Mod 5000)
                D1.Item(2, 1).Value = Amt
                D1.Item(3, 1).Value = Math.Round(Amt * 0.001)
                D1.Item(4, 1).Value = Math.Round((Amt * 0.001) / 2)
                D1.Item(5, 1).Value = Math.Round((Amt * 0.001) / 4)
                D1.Item(6, 1).Value = Math.Round((Amt * 0.001) / 12)
                dototals()
            End If

        End If
    End Sub


End Class
