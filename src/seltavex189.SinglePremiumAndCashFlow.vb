' Pension figures for a single-premium annuity plan. calsinglepremium searches for the premium
' that yields the pension typed in, using a rate table keyed by age and by PenType, which the
' annuity combo sets. CreateJeevanSeltavexCashFlow rebuilds a year-by-year cash-flow table from
' the age, premium and pension text boxes, and FillGrid loads that table into D121. The save
' button goes on only when the grid holds enough rows. All steps share the text boxes, PenType,
' the pension-mode combo's first letter and the PB011 progress bar, so PenType and the mode must
' be set before either calculation runs.
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Partial Public Class seltavex189
    Inherits System.Windows.Forms.Form

    Private Sub D1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles D121.CellContentClick

    End Sub

    Private Sub btnSaveAndshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndshow1.Click
        ' After FillGrid the grid holds two rows more than the records it read, so this needs at
        ' least three cash-flow records.
        If D121.Rows.Count < 5 Then
            Exit Sub
        End If
        Pdfpages.JeevanAkshaya()

    End Sub
    'Jeevan  Seltavex
    Private Sub calsinglepremium()
        Dim p, pm, pc, pp, Area As Double
        Dim PENAMOUNT As Double
        Dim iPENAMOUNT As Int32
        Dim multiplier As Int32
        Dim pta As String
        Dim cn As OleDbConnection
        p = Val(txtPen1.Text)
        ' Starts the search at ten times the target pension, rounded down to a multiple of 1000.
        ' The loop adds 10000 before its first try.
        pm = (p * 10 - (p * 10) Mod 1000)
        PENAMOUNT = 0
        pp = 0
        iPENAMOUNT = 0
        cn = New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Do
            ' PENAMOUNT is set at the end of each pass, so this check decides on the next pass
            ' whether the last premium tried was enough.
            If PENAMOUNT < p Then
                pm = pm + 10000
                ' The same row is read on every pass, because the age and PenType do not change
                ' while the loop runs.
                pta = "select * from PensionRateForJeevanSeltavex6 where vestingage =" & Val(txtAge1.Text) & " And annuityoption = " & PenType
                With New OleDbCommand(pta, cn).ExecuteReader
                    .Read()
                    ' The first letter of the mode picks the rate column and the number of
                    ' installments per year. Any other letter ends the search without writing
                    ' results.
                    If Mid(ComboPensionMode1.Text, 1, 1) = "Y" Then
                        Penrate = Val(.Item("Yearly"))
                        multiplier = 1
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "H" Then
                        Penrate = Val(.Item("Halfyearly"))
                        multiplier = 2
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "Q" Then
                        Penrate = Val(.Item("Quarterly"))
                        multiplier = 4
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "M" Then
                        Penrate = Val(.Item("Monthly"))
                        multiplier = 12
                    Else
                        MsgBox("Pension Mode incorrect")
                        Exit Do
                    End If
                End With

                ' Adds a high-premium loading by band. There is none below 150000, and the loading
                ' rises at 150000, 300000 and 500000. The band comes from txtSP1 as it was before
                ' the search, because the box is only rewritten when the loop exits.
                If Val(txtSP1.Text) >= 50000 And Val(txtSP1.Text) < 150000 Then
                    If Mid(ComboPensionMode1.Text, 1, 1) = "Y" Then
                        Penrate = Penrate + 0
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "H" Then
                        Penrate = Penrate + 0
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "Q" Then
                        Penrate = Penrate + 0
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "M" Then
                        Penrate = Penrate + 0
                    End If

                ElseIf Val(txtSP1.Text) >= 150000 And Val(txtSP1.Text) < 300000 Then
                    If Mid(ComboPensionMode1.Text, 1, 1) = "Y" Then
                        Penrate = Penrate + 3
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "H" Then
                        Penrate = Penrate + 2.5
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "Q" Then
                        Penrate = Penrate + 2.5
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "M" Then
                        Penrate = Penrate + 2
                    End If
                ElseIf Val(txtSP1.Text) >= 300000 And Val(txtSP1.Text) < 500000 Then
                    If Mid(ComboPensionMode1.Text, 1, 1) = "Y" Then
                        Penrate = Penrate + 3.75
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "H" Then
                        Penrate = Penrate + 3.5
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "Q" Then
                        Penrate = Penrate + 3.5
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "M" Then
                        Penrate = Penrate + 3.25
                    End If
                ElseIf Val(txtSP1.Text) >= 500000 Then
                    If Mid(ComboPensionMode1.Text, 1, 1) = "Y" Then
                        Penrate = Penrate + 4
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "H" Then
                        Penrate = Penrate + 3.75
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "Q" Then
                        Penrate = Penrate + 3.75
                    ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "M" Then
                        Penrate = Penrate + 3.5
                    End If
                End If

                Area = Penrate

                ' The rate is per 1000 of premium per year. Dividing by the installment count
                ' gives one installment. For example, a rate of 80 on 133000 in monthly mode gives
                ' round(80*133000/12000) = 887.
                PENAMOUNT = Math.Round(Area * pm / ((1000 * multiplier)))
                PB011.PerformStep()
                ' Wraps the bar so a long search does not overrun its maximum.
                If PB011.Value > 950 Then PB011.Value = 0
            Else
                cn.Close()
                cn.Dispose()
                cn = Nothing
                txtPen1.Text = PENAMOUNT
                txtSP1.Text = pm
                PB011.Value = 0
                Exit Do
            End If
        Loop
        PenFlows()


    End Sub


    Private Sub ComboAnnuityType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboAnnuityType1.SelectedIndexChanged
        ' The first annuity option maps to 1. The later checks treat 6 and 7 as special options.
        PenType = ComboAnnuityType1.SelectedIndex + 1
    End Sub

    ''' <summary>
    ''' Writes one row for each age from the entry age through 100. For example, entry age 60 gives
    ''' 41 rows with policy years 1 to 41. It deletes the old rows first, so the table only ever
    ''' holds the latest illustration.
    ''' </summary>
    Private Sub CreateJeevanSeltavexCashFlow()
        Dim strsql1 As String = "delete from jeevanakshaycashflow"
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        cn = New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand(strsql1, cn)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
        ' Starts one below the age because the loop increments before use.
        Dim year As Int32 = Val(txtAge1.Text) - 1
        Dim sp As Double = Val(txtSP1.Text)
        Dim pen As Double = Val(txtPen1.Text)
        Dim cyear As Int32 = 0
        Dim da As Double = 0
        Dim rateofinc As Double ' in case of increasing pension type
        Dim yirev As Int32
        Dim planno As String
        Dim nom As String
        Do Until year >= 100
            year = year + 1
            cyear = cyear + 1
            nom = txtName1.Text
            yirev = year
            planno = "189"
            sp = Val(txtSP1.Text)
            pen = Val(txtPen1.Text)
            da = 0

            ' The premium appears only in the entry-age row.
            If year <> Val(txtAge1.Text) Then
                sp = 0
            Else
                sp = Val(txtSP1.Text)
            End If

            If PenType = 7 Then

                ' Option 7 adds 3% of the base pension per year, simple rather than compound, from
                ' the third policy year on. For example, a base of 1000 in year 4 gives 1000 +
                ' 1000*0.03*2 = 1060.
                rateofinc = pen * 0.03 * (cyear - 2)
                If cyear <= 2 Then
                    pen = pen + 0
                Else
                    pen = pen + rateofinc
                End If
            End If
            ' No pension is paid in the year of purchase.
            If year = Val(txtAge1.Text) Then
                pen = 0
            End If

            ' Option 6 carries the premium as a separate amount in every row. At age 100 that
            ' amount moves into the pension column and the separate amount drops to zero.
            If PenType = 6 Then
                da = Val(txtSP1.Text)
            Else
                da = 0
            End If

            If PenType = 6 Then
                If year = 100 Then ' iski khud ki age badal rahi ha
                    pen = Val(txtSP1.Text)
                    da = 0
                End If
            End If


            Dim yearmultiplr As Int32 = 0
            ' Converts the per-installment pension into a yearly figure. An unrecognised mode
            ' leaves this at 0, so the pension written is 0.
            If Mid(ComboPensionMode1.Text, 1, 1) = "Y" Then
                yearmultiplr = 1
            ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "H" Then
                yearmultiplr = 2
            ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "Q" Then
                yearmultiplr = 4
            ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "M" Then
                yearmultiplr = 12
            End If

            If PenType <> 6 Then
                writetoJAcashFLow(nom, cyear, yirev, planno, sp, Math.Round(pen * yearmultiplr, 0), da)
            Else
                If year <> 100 Then
                    writetoJAcashFLow(nom, cyear, yirev, planno, sp, Math.Round(pen * yearmultiplr, 0), da)
                Else
                    ' The age-100 option 6 row holds the premium itself, so it is not multiplied
                    ' by the installment count.
                    writetoJAcashFLow(nom, cyear, yirev, planno, sp, Math.Round(pen), da)
                End If
            End If
            PB011.PerformStep()
            If PB011.Value > 950 Then PB011.Value = 0
        Loop
        FillGrid()

        PB011.Value = 0
    End Sub

    ''' <summary>
    ''' Resets the grid to two rows and grows it by one after each record. This keeps a spare row
    ''' ready for the next index written.
    ''' </summary>
    Private Sub FillGrid()
        D121.RowCount = 2
        Dim i As Int32 = 0
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim tst As String = "select * from jeevanakshaycashflow order by jaage"
        cn = New OleDbConnection(m.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand(tst, cn)
        With cmd.ExecuteReader
            Do While .Read
                D121.Item(0, i).Value = .Item("JAyear")
                D121.Item(1, i).Value = .Item("jaage")
                ' The annuity option comes from the form state, not from the table.
                D121.Item(2, i).Value = PenType
                D121.Item(3, i).Value = .Item("jasp")
                D121.Item(4, i).Value = .Item("jaylypension")
                D121.Item(5, i).Value = .Item("jaamtpayableondeath")

                i = i + 1
                D121.RowCount = D121.RowCount + 1
            Loop

        End With
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing

    End Sub

    Private Sub RBJeevanSeltavexSinglePremium_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBJeevanSeltavexSinglePremium.CheckedChanged

    End Sub
    ''' <summary>
    ''' OleDb parameters are positional, so the order of the AddWithValue calls must match the order
    ''' of the ? marks in the query.
    ''' </summary>
    Private Sub updateIPP(ByVal PSRNo1 As String, ByVal PSRNo2 As String, ByVal CSRNo As Int32, ByVal SP As Double, ByVal penmode As String, ByVal penamount As Double, ByVal PenType As String)
        Dim sqlqry As String = "update inputtopresentation set " & _
                                               "PensionPurchasePrice=?," & _
                                               "pensionmode=?, " & _
                                               "pensionamount=?, " & _
                                               "pensiontype=?" & _
                                               " where psrno1=? and psrno2 =? and csrno=?"
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        cn = New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand(sqlqry, cn)
        cmd.Parameters.AddWithValue("?", SP)
        cmd.Parameters.AddWithValue("?", penmode)
        cmd.Parameters.AddWithValue("?", penamount)
        cmd.Parameters.AddWithValue("?", PenType)
        cmd.Parameters.AddWithValue("?", PSRNo1)
        cmd.Parameters.AddWithValue("?", PSRNo2)
        cmd.Parameters.AddWithValue("?", CSRNo)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub

    Private Sub YearlyPensionAmount_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Changes the button caption to match the chosen calculation direction.
        If RBCalPensionAmount.Checked = False Then
            btnCal141.Text = "Calculate Pension"
        Else
            btnCal141.Text = "Calculate Single Premium"
        End If
    End Sub

End Class
