' Handles the quotation side of the single-plan form: building a presentation, saving the current
' quotation and reloading a saved one. Button2 copies premium totals into PremiumFigures, checks
' the name, age and amount boxes, fills DVPlan through insetDVPLAN and opens the presentation
' form. Button5 runs the same checks, rebuilds DVPlan and saves it through insertDatainDB. Button3
' lists saved single-plan quotations from NewQuotations in OldQT on a panel it moves into view,
' and a click on a row hides the panel and reloads that quotation through AllDetails. QID, filled
' by Button6 or by a reload, keys both saving and loading.
Imports System.Data.OleDb
Imports System.Math

Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the sum-assured and per-mode premium boxes of each rider row, though only the totals,
    ''' the ST premiums and the BSA figures go on into PremiumFigures.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim saBSA As Double = CD(txtSaBSA.Text)
        Dim saASA As Double = CD(txtSaASA.Text)
        Dim saTR As Double = CD(txtSaTR.Text)
        Dim saCIR As Double = CD(txtSaCIR.Text)
        Dim saAD As Double = CD(txtSaAD.Text)

        Dim ylyBSA As Double = CD(txtYlyBSA.Text)
        Dim hlyBSA As Double = CD(txtHlyBSA.Text)
        Dim qlyBSA As Double = CD(txtQlyBSA.Text)
        Dim ecsBSA As Double = CD(txtEcsBSA.Text)
        Dim sglBSA As Double = CD(txtSglBSA.Text)

        Dim ylyASA As Double = CD(txtYlyASA.Text)
        Dim hlyASA As Double = CD(txtHlyASA.Text)
        Dim qlyASA As Double = CD(txtQlyASA.Text)
        Dim ecsASA As Double = CD(txtEcsASA.Text)
        Dim sglASA As Double = CD(txtSglASA.Text)

        Dim ylyTR As Double = CD(txtYlyTR.Text)
        Dim hlyTR As Double = CD(txtHlyTR.Text)
        Dim qlyTR As Double = CD(txtQlyTR.Text)
        Dim ecsTR As Double = CD(txtEcsTR.Text)
        Dim sglTR As Double = CD(txtSglTR.Text)

        Dim ylyCIR As Double = CD(txtYlyCIR.Text)
        Dim hlyCIR As Double = CD(txtHlyCIR.Text)
        Dim qlyCIR As Double = CD(txtQlyCIR.Text)
        Dim ecsCIR As Double = CD(txtEcsCIR.Text)
        Dim sglCIR As Double = CD(txtSglCIR.Text)

        Dim ylyAD As Double = CD(txtYlyAD.Text)
        Dim hlyAD As Double = CD(txtHlyAD.Text)
        Dim qlyAD As Double = CD(txtQlyAD.Text)
        Dim ecsAD As Double = CD(txtEcsAD.Text)
        Dim sglAD As Double = CD(txtSglAD.Text)

        Dim ylyAE As Double = CD(txtYlyAE.Text)
        Dim hlyAE As Double = CD(txtHlyAE.Text)
        Dim qlyAE As Double = CD(txtQlyAE.Text)
        Dim ecsAE As Double = CD(txtEcsAE.Text)
        Dim sglAE As Double = CD(txtSglAE.Text)

        Dim ylyPWB As Double = CD(txtYlyPWB.Text)
        Dim hlyPWB As Double = CD(txtHlyPWB.Text)
        Dim qlyPWB As Double = CD(txtQlyPWB.Text)
        Dim ecsPWB As Double = CD(txtEcsPWB.Text)
        Dim sglPWB As Double = CD(txtSglPWB.Text)

        Dim ylyST As Double = CD(txtYlyST.Text)
        Dim hlyST As Double = CD(txtHlyST.Text)
        Dim qlyST As Double = CD(txtQlyST.Text)
        Dim ecsST As Double = CD(txtEcsST.Text)
        Dim sglST As Double = CD(txtSglST.Text)

        ' Half of each ST premium, read again from the same boxes as the ST values above.
        Dim ylyHalfST As Double = CD(txtYlyST.Text) / 2
        Dim hlyHalfST As Double = CD(txtHlyST.Text) / 2
        Dim qlyHalfST As Double = CD(txtQlyST.Text) / 2
        Dim ecsHalfST As Double = CD(txtEcsST.Text) / 2
        Dim sglHalfST As Double = CD(txtSglST.Text) / 2

        Dim ylyTotal As Double = CD(txtYlyTotal.Text)
        Dim hlyTotal As Double = CD(txtHlyTotal.Text)
        Dim qlyTotal As Double = CD(txtQlyTotal.Text)
        Dim ecsTotal As Double = CD(txtEcsTotal.Text)
        Dim sglTotal As Double = CD(txtSglTotal.Text)

        Dim ylyGross As Double = CD(txtYlyTotal.Text)
        Dim hlyGross As Double = CD(txtHlyTotal.Text)
        Dim qlyGross As Double = CD(txtQlyTotal.Text)
        Dim ecsGross As Double = CD(txtEcsTotal.Text)
        Dim sglGross As Double = CD(txtSglTotal.Text)

        ' PremiumFigures is filled before the checks below, so it already holds these figures even
        ' when the method leaves early on a blank field.
        PremiumFigures.TO_YP = ylyTotal
        PremiumFigures.TO_HP = hlyTotal
        PremiumFigures.TO_QP = qlyTotal
        PremiumFigures.TO_EP = ecsTotal
        PremiumFigures.TO_SP = sglTotal

        ' Each R_ figure is the total with half of its ST premium taken out: a yearly total of
        ' 10000 with ST 450 gives Round(10000 - 450 + 225) = 9775. Math.Round sends an exact .5 to
        ' the even whole number.
        PremiumFigures.R_TO_YP = Round(ylyTotal - ylyST + ylyHalfST)
        PremiumFigures.R_TO_HP = Round(hlyTotal - hlyST + hlyHalfST)
        PremiumFigures.R_TO_QP = Round(qlyTotal - qlyST + qlyHalfST)
        PremiumFigures.R_TO_EP = Round(ecsTotal - ecsST + ecsHalfST)
        PremiumFigures.R_TO_SP = Round(sglTotal - sglST + sglHalfST)

        PremiumFigures.B_SA = saBSA
        PremiumFigures.B_YP = ylyBSA
        PremiumFigures.B_HP = hlyBSA
        PremiumFigures.B_QP = qlyBSA
        PremiumFigures.B_EP = ecsBSA
        PremiumFigures.B_SP = sglBSA

        ' Only empty boxes are caught here; any non-blank text passes.
        If txtNane.Text = "" Then
            MsgBox("Name text blank.", vbCritical, m.strCompany)
            Exit Sub
        ElseIf txtAge.Text = "" Then
            MsgBox("Age text blank.", vbCritical, m.strCompany)
            Exit Sub
        ElseIf txtSA.Text = "" Or txtPrm.Text = "" Or txtMat.Text = "" Then
            MsgBox("Sum Assured or Premium or Maturity text blank.", vbCritical, m.strCompany)
            Exit Sub
        End If
        ' Val reads the leading number of the plan text, so a blank or non-numeric plan gives 0
        ' and is not blocked here.
        Dim aa As Integer = Val(txtPlan.Text)
        If aa = 835 Or aa = 905 Then
            MsgBox("Presentation Not Available...", vbInformation, m.strCompany)
            Exit Sub
        End If

        ' DVPlan is rebuilt from the current boxes before the presentation form opens.
        insetDVPLAN()
        GeneratePresentationSinglePlan.Show()

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Moving the panel to x = -1000 puts it off the form rather than changing Visible; Button3
        ' brings it back at x = 105.
        QuotPanel.Location = New Point(-1000, 144)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The grid is cleared first so the counter i below matches the index of each row added.
        OldQT.Rows.Clear()
        QuotPanel.Location = New Point(105, 144)

        Dim i As Integer = 0
        ' DISTINCT over these eight columns folds saved rows that agree on them into one list
        ' entry; only rows saved with QPID SGLPLAN are listed.
        Dim strSQL As String = "select DISTINCT QTCode,CName,CAge,Plan,Term,PPT,SA,DOC from NewQuotations where QPID='SGLPLAN'"
        Dim objConn As New OleDbConnection(u.strConnAgent)
        If objConn.State = ConnectionState.Closed Then objConn.Open()
        Dim objCmd As New OleDbCommand(strSQL, objConn)
        Dim results As OleDbDataReader = objCmd.ExecuteReader
        While results.Read()
            OldQT.Rows.Add()
            ' Grid columns 0 to 7 take code, name, age, plan, term, PPT, SA and DOC in that order;
            ' OldQT_CellClick relies on column 0 being the code.
            OldQT.Rows(i).Cells(0).Value = results.Item("QTCode")
            OldQT.Rows(i).Cells(1).Value = results.Item("CName")
            OldQT.Rows(i).Cells(2).Value = results.Item("CAge")
            OldQT.Rows(i).Cells(3).Value = results.Item("Plan")
            OldQT.Rows(i).Cells(4).Value = results.Item("Term")
            OldQT.Rows(i).Cells(5).Value = results.Item("PPT")
            OldQT.Rows(i).Cells(6).Value = results.Item("SA")
            OldQT.Rows(i).Cells(7).Value = results.Item("DOC")
            i += 1
        End While
        objCmd.Dispose()
        objCmd = Nothing
        objConn.Close()
        objConn.Dispose()
        objConn = Nothing
    End Sub


    Private Sub OldQT_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles OldQT.CellClick
        ' A click on the header row gives RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        QuotPanel.Location = New Point(-1000, 145)
        Dim rnd As Integer
        rnd = e.RowIndex
        ' Column 0 holds the QTCode that Button3 put there.
        Dim val As String = OldQT.Item(0, rnd).Value
        AllDetails(val)
    End Sub

    ''' <summary>
    ''' Loads one saved quotation by its QTCode into the form's boxes; only the first returned row
    ''' fills them, and later rows just advance the counter.
    ''' </summary>
    Private Sub AllDetails(ByVal val As String)
        DVPlan.Rows.Clear()
        Dim rnd As Integer
        Dim AccMod, AccSA, CheckTYP, AnnSA, AnnMod As Integer
        Dim ADMod As Integer = 0
        AccMod = 0
        Dim ADSA As Integer
        Dim CheckAD As Integer = 0
        CheckTYP = 0
        ADSA = 0
        AnnSA = 0
        AnnMod = 0
        rnd = 0

        ' The code goes in as an OleDb positional parameter for the ? placeholder, with Nothing
        ' sent as an empty string.
        Dim strSQL As String = "select * from NewQuotations where QTCode=?"
        Dim objConn As New OleDbConnection(u.strConnAgent)
        Dim results As OleDbDataReader = Nothing
        Try
        If objConn.State = ConnectionState.Closed Then objConn.Open()
        Dim objCmd As New OleDbCommand(strSQL, objConn)
        objCmd.Parameters.AddWithValue("@QTCode", If(val, ""))
        results = objCmd.ExecuteReader()
        Dim s As Integer
        While results.Read()
            If rnd < 1 Then
                ''''''''''''''''''population
                QID.Text = results.Item("QTCode")
                txttitle.Text = results.Item("CTitle")
                txtNane.Text = results.Item("CName")
                DOC.Text = results.Item("DOC")
                DOB.Text = results.Item("CDOB")
                txtAge.Text = results.Item("CAge")
                ComboTRH.Text = results.Item("Tax")
                Dim i As Integer
                s = 0
                ' Finds the plan whose item text starts with the stored three-character plan code;
                ' with several matches the last one wins, and with none s stays 0 so the first
                ' plan is selected.
                For i = 0 To CbPlan.Items.Count - 1
                    If Mid(CbPlan.Items(i), 1, 3) = CStr(results.Item("Plan")) Then
                        s = i
                    End If
                Next
                CbPlan.SelectedIndex = s
                CbTerm.Text = results.Item("Term")
                CbPPT.Text = results.Item("PPT")
                CbMode.Text = results.Item("Mode")
                txtAnnuity.Text = results.Item("PenNo")
                ComboBox1.Text = results.Item("PenMaturty")
                ' For plan 189 the stored SA column fills the premium box instead of the
                ' sum-assured box.
                If txtPlan.Text = "189" Then
                    txtPrm.Text = results.Item("SA")
                Else
                    txtSA.Text = results.Item("SA")
                End If
                txtBonus.Text = results.Item("RBonus")
                txtFAB.Text = results.Item("RFAB")
                '''''''''''''''''''call for bsaas
                Button4.PerformClick()
                ''''''''''''''''' AccSA checking
                AccSA = results.Item("AccSA")
                ' AccSA is read as a whole number; 2 or more ticks CheckAccSA, while 0 or 1 leaves
                ' it clear.
                If AccSA > 1 Then
                    CheckAccSA.Checked = True
                Else : CheckAccSA.Checked = False
                End If

            End If
            rnd = rnd + 1
        End While
        objCmd.Dispose()
        objCmd = Nothing
        Finally
            ' The Finally closes the reader and connection even when a read or cast above throws;
            ' the command is disposed only on the normal path.
            If results IsNot Nothing Then results.Close()
            objConn.Close()
            objConn.Dispose()
        End Try
        objConn = Nothing
    End Sub



    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Same checks as Button2, but without its block on plans 835 and 905.
        If txtNane.Text = "" Then
            MsgBox("Name text blank.", vbCritical, m.strCompany)
            Exit Sub
        ElseIf txtAge.Text = "" Then
            MsgBox("Age text blank.", vbCritical, m.strCompany)
            Exit Sub
        ElseIf txtSA.Text = "" Or txtPrm.Text = "" Or txtMat.Text = "" Then
            MsgBox("Sum Assured or Premium or Maturity text blank.", vbCritical, m.strCompany)
            Exit Sub
        End If

        ' The grid is rebuilt from the current boxes right before saving, so the stored rows match
        ' what is on screen.
        insetDVPLAN()
        insertDatainDB()
    End Sub

    ''' <summary>
    ''' Rebuilds DVPlan as one plan row plus a Total row, then runs GenCashFlow. The order of values
    ''' in the plan row is the column order that insertDatainDB reads back by index.
    ''' </summary>
    Private Sub insetDVPLAN()
        DVPlan.Rows.Clear()
        Dim SetOP As String = ""
        Dim txtAnn As String = "0"
        Dim txtMat As String = ""
        Dim rb, loy As Double
        Dim BSA, PMINT As String
        SetOP = CbSetOp.Text
        ' An empty annuity box is stored as 0.
        If txtAnnuity.Text <> "" Then
            txtAnn = txtAnnuity.Text
        End If
        txtMat = ComboBox1.Text
        ' rb and loy are Doubles taken straight from text, so a blank or non-numeric bonus or
        ' loyalty box raises an InvalidCastException here.
        rb = txtBonus.Text
        loy = txtLoyal.Text
        BSA = txtSaASA.Text
        If CheckADSA.Checked = True Then
            BSA = txtSaASA.Text
        End If
        PMINT = txtSaASA.Text
        ' The daily figure is the yearly total over 365, rounded: 36500 gives 100. Val turns a
        ' non-numeric total into 0.
        DVPlan.Rows.Add(txtPlan.Text, txtAge.Text, CbTerm.Text, CbPPT.Text, DOC.Text, SetOP, txtSaBSA.Text, txtPrm.Text, PMINT, "Yes", ComboTRH.Text, CbMode.Text, rb, "Yes", txtYlyTotal.Text, txtHlyTotal.Text, txtQlyTotal.Text, txtEcsTotal.Text, txtSglTotal.Text, Round(Val(txtYlyTotal.Text) / 365), txtBonus.Text, txtFAB.Text, txttitle.Text, txtNane.Text, "0", txtAnn, txtMat, "0", loy, "Yes")
        ' The Total row repeats the BSA sum assured and the premium totals, since the grid holds
        ' only the one plan.
        DVPlan.Rows.Add("Total", "", "", "", "", "", txtSaBSA.Text, "", "", "", "", "", "", "", txtYlyTotal.Text, txtHlyTotal.Text, txtQlyTotal.Text, txtEcsTotal.Text, txtSglTotal.Text, Round(Val(txtYlyTotal.Text) / 365), "", "", "", "", "", "", "", "", "", "")


        GenCashFlow()
    End Sub

    Private Sub insertDatainDB()
        ' Stops a save when the grid has no rows.
        If DVPlan.Rows.Count < 1 Then
            MsgBox("Please Calculate First ..", vbCritical, q.strCompany)
            Exit Sub
        End If
        ' A return of 1 from Common.CheckQuotations for this QID stops the save, so a code already
        ' known is not written again.
        If Common.CheckQuotations(QID.Text) = 1 Then
            MsgBox("Quotation Already saved..", vbCritical, q.strCompany)
            Exit Sub
        End If
        With DVPlan
            ' The loop stops at Count - 2, leaving out the final grid row.
            For i = 0 To .Rows.Count - 2
                Dim sqlStr() As String
                Dim DOC, PenNo, QPID, CYModel, Tax, loy As String
                loy = txtLoyal.Text
                QPID = "SGLPLAN"
                CYModel = ""
                Tax = ""
                DOC = DOB.Text
                PenNo = "0"
                ' ReDim to 35 gives 36 slots, 0 to 35; slots 2 to 29 copy grid columns 0 to 27 in
                ' order, and the rest come from fixed values and form boxes, in the positions
                ' Common.InsertQuotation receives.
                ReDim sqlStr(35)
                sqlStr(0) = QID.Text
                sqlStr(1) = "SGLPLAN"
                sqlStr(2) = .Item(0, i).Value
                sqlStr(3) = .Item(1, i).Value
                sqlStr(4) = .Item(2, i).Value
                sqlStr(5) = .Item(3, i).Value
                sqlStr(6) = .Item(4, i).Value
                sqlStr(7) = .Item(5, i).Value
                sqlStr(8) = .Item(6, i).Value
                sqlStr(9) = .Item(7, i).Value
                sqlStr(10) = .Item(8, i).Value
                sqlStr(11) = .Item(9, i).Value
                sqlStr(12) = .Item(10, i).Value
                sqlStr(13) = .Item(11, i).Value
                sqlStr(14) = .Item(12, i).Value
                sqlStr(15) = .Item(13, i).Value
                sqlStr(16) = .Item(14, i).Value
                sqlStr(17) = .Item(15, i).Value
                sqlStr(18) = .Item(16, i).Value
                sqlStr(19) = .Item(17, i).Value
                sqlStr(20) = .Item(18, i).Value
                sqlStr(21) = .Item(19, i).Value
                sqlStr(22) = .Item(20, i).Value
                sqlStr(23) = .Item(21, i).Value
                sqlStr(24) = .Item(22, i).Value
                sqlStr(25) = .Item(23, i).Value
                sqlStr(26) = .Item(24, i).Value
                sqlStr(27) = .Item(25, i).Value
                sqlStr(28) = .Item(26, i).Value
                sqlStr(29) = .Item(27, i).Value
                sqlStr(30) = DOC
                sqlStr(31) = PenNo
                sqlStr(32) = CYModel
                sqlStr(33) = QPID
                sqlStr(34) = Tax
                ' Loyalty is taken from txtLoyal here rather than from the grid's loyalty column.
                sqlStr(35) = loy
                Common.InsertQuotation(sqlStr)
            Next
        End With
        ' Shown once, after each grid row in the loop has been passed to Common.InsertQuotation.
        MsgBox("Quotation Saved successfully..", vbInformation, q.strCompany)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Puts the next code for NewQuotations into QID, which insertDatainDB checks and stores in
        ' slot 0.
        QID.Text = Common.CountNextValue("NewQuotations")
    End Sub

End Class
