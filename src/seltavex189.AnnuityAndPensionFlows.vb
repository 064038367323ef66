' Produces an annuity quote on this form. It works out an age from the birth and commencement
' dates, looks up a pension rate per 1000 of purchase price, adds a price-band rate addition, and
' fills the pension and tax fields. The calculate button drives the flow: it checks the age and
' annuity type, looks up the rate, runs calsinglepremium or calannuity, and then runs
' CreateJeevanSeltavexCashFlow. calannuity ends in PenFlows, which fills one grid with ten annuity
' options across four payment modes and a second grid with a schedule that grows 3% a year.
' PensionFlow and calval share the form-level Penrate1 and the YPen, HPen, QPen and MPen values,
' so each mode's rate is used before the next calval call overwrites it.
Partial Public Class seltavex189
    Inherits System.Windows.Forms.Form

    Private Sub txtDOB1_Leave(sender As System.Object, e As System.EventArgs) Handles txtDOB1.Leave
        Dim temp As String, CD As String
        temp = txtDOB1.Text
        CD = Now.ToString("dd'/'MM'/'yyyy")
        ' The age is recalculated only when the picker no longer shows today's date. That date is
        ' built as dd/MM/yyyy with zero padding.
        If temp <> CD Then
            ' Clearing ageEnteredBit makes CalAge derive the age from the dates instead of keeping
            ' a typed age.
            q.ageEnteredBit = False
            dobLength = 0
            Dim ada, adm, ady As Integer
            ' Day, month and year are cut by fixed position, so the text must be zero-padded:
            ' "05/03/1970" gives 5, 3 and 1970.
            ada = Val(Mid(txtDOB1.Text, 1, 2))
            adm = Val(Mid(txtDOB1.Text, 4, 2))
            ady = Val(Mid(txtDOB1.Text, 7, 4))
            CalAge(ada, adm, ady)
        End If
    End Sub


    Public Sub CalAge(ByVal DD, ByVal MM, ByVal YYYY)
        Dim Cnt As Boolean = False
        If q.ageEnteredBit = True Then
            If (txtAge1.Text <> "") Then
                If IsNumeric(txtAge1.Text) Then
                    ' Cnt becomes True only when a numeric age was typed and the birth-date text
                    ' differs from this unpadded form of today, and in that case the typed age is
                    ' kept.
                    Cnt = Not (txtDOB1.Text = Now.Day & "/" & Now.Month & "/" & Now.Year)
                End If
            End If
        End If
        If Cnt = False Then
            Dim varY, varM, varD As Integer
            varY = YYYY
            varM = MM
            varD = DD
            Dim y, m, D, diff_y, diff_m, diff_d As Integer
            y = 0
            m = 0
            D = 0
            diff_d = 0
            diff_m = 0
            diff_y = 0
            y = Val(Mid(txtDOC1.Text, 1, 2))  'DOC day
            m = Val(Mid(txtDOC1.Text, 4, 2))  'DOC month
            D = Val(Mid(txtDOC1.Text, 7, 4))  'DOC Year

            ' Borrowing runs like manual subtraction, with 30 days taken from the month and then
            ' 12 months taken from the year. Birth day 15, month 8, year 1960 against commencement
            ' day 10, month 3, year 2020 gives day 40 and month 2, then month 14 and year 2019, so
            ' diff_m is 6 and diff_y is 59.
            If y < varD Then
                y = y + 30
                m = m - 1
            End If
            diff_d = y - varD
            If (m < varM) Then
                m = m + 12
                D = D - 1
            End If
            diff_m = m - varM
            diff_y = D - varY
            ' More than five leftover months rounds the age up, so the 59 years and 6 months above
            ' becomes 60.
            If (diff_m > 5) Then
                diff_y = diff_y + 1
            End If
            txtAge1.Text = diff_y.ToString

        End If
        ' The loop body runs at most once because Cnt is cleared first, and it resets
        ' ageEnteredBit so the next date change recalculates.
        Do While Cnt = True
            Cnt = False
            Dim modifydob As String()
            Dim age2 As Double
            modifydob = New String(4) {}
            modifydob(0) = Mid(txtDOB1.Text, 1, 2)
            modifydob(1) = "/"
            modifydob(2) = Mid(txtDOB1.Text, 4, 2)
            modifydob(3) = "/"
            age2 = Val(Mid(txtDOB1.Text, 7, 4)) - Val(txtAge1.Text)
            modifydob(4) = age2.ToString
            q.ageEnteredBit = False
        Loop
    End Sub



    Private Sub btnCal141_Click(sender As System.Object, e As System.EventArgs) Handles btnCal141.Click
        Dim Cnt As Boolean = False
        ' A commencement date after today blocks the quote unless NewJeevanNidhiBit is set, and
        ' the warning in the loop below shows instead.
        If CDate(txtDOC1.Text) > Today.Date Then
            Cnt = Not m.NewJeevanNidhiBit
        End If
        If Cnt = False Then
            ' Only ages from 30 to 85 inclusive pass.
            If Val(txtAge1.Text) < 30 Or Val(txtAge1.Text) > 85 Then
                MsgBox("Age range not between 30-85", MsgBoxStyle.Information, m.strCompany)
                txtAge1.Focus()
                Exit Sub
            End If
            If (PenType <> 0) Then
                Call dsdfds()
                ' The first character of the mode text is the mode letter (Y, H, Q or M) that the
                ' rate table is keyed on.
                Penrate = AllCal.JeevanSeltavexFinalTable810w(Val(txtAge1.Text), Val(PenType), (Mid(ComboPensionMode1.Text, 1, 1)))
                txtYlyPenRate1.Text = Penrate
                ' When the single-premium option is checked, the pension is computed from the
                ' purchase price. Otherwise calsinglepremium runs.
                If RBJeevanSeltavexSinglePremium.Checked = False Then
                    Call calsinglepremium()
                Else
                    Call calannuity()
                End If
                CreateJeevanSeltavexCashFlow()
            Else
                MsgBox("Please select annuity type", MsgBoxStyle.Information, m.strCompany)
                ComboAnnuityType1.Focus()
            End If
        End If
        Do While Cnt = True
            Cnt = False
            MsgBox("DOC can not be greater then Today", MsgBoxStyle.Information, m.strCompany)
        Loop
    End Sub

    Private Sub calannuity()
        Dim strmode As String
        Dim annuityrateaddition As Double
        Dim dopmodes As Integer
        strmode = Mid(ComboPensionMode1.Text, 1, 1)
        ' The purchase price is rounded down to a whole 1000 and written back, so 152750 becomes
        ' 152000 before the band lookup.
        txtSP1.Text = Val(txtSP1.Text) - (Val(txtSP1.Text) Mod 1000)
        annuityrateaddition = 0
        ' OleDb parameters bind by position, so they must be added in the order mode, lower bound
        ' and upper bound.
        Dim sqlQuery As String = "select pensionrateaddition from plan810rateadditions where pensionmode=? and (pensionpurchasepricefrom <= ?"

        sqlQuery = sqlQuery & ") and (pensionpurchasepriceto >=?)  "

        Dim oleConn As New OleDb.OleDbConnection(m.strConnXLDB)
        If oleConn.State = ConnectionState.Closed Then oleConn.Open()
        Dim oleCmd As New OleDb.OleDbCommand(sqlQuery, oleConn)
        oleCmd.Parameters.AddWithValue("?", strmode)
        oleCmd.Parameters.AddWithValue("?", Val(txtSP1.Text))
        oleCmd.Parameters.AddWithValue("?", Val(txtSP1.Text))
        Dim oleDR As OleDb.OleDbDataReader
        oleDR = oleCmd.ExecuteReader

        ' If no band matches, the rate addition stays 0.
        oleDR.Read()
        If oleDR.HasRows Then
            annuityrateaddition = oleDR.Item("pensionrateaddition")
        End If
        oleConn.Close()
        oleConn.Dispose()
        oleConn = Nothing
        oleCmd.Dispose()
        oleCmd = Nothing

        dopmodes = 0
        If Mid(ComboPensionMode1.Text, 1, 1) = "Y" Then
            dopmodes = 1
        ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "H" Then
            dopmodes = 2
        ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "Q" Then
            dopmodes = 4
        ElseIf Mid(ComboPensionMode1.Text, 1, 1) = "M" Then
            dopmodes = 12
        End If

        Penrate = Penrate + annuityrateaddition
        ' Penrate is a yearly amount per 1000, split by payments per year. A price of 152000 at
        ' rate 80 with mode M gives 152000*80/12000 = 1013.33, which rounds to 1013.
        txtPen1.Text = Math.Round((Val(txtSP1.Text) * Penrate) / (1000 * dopmodes))
        txtST1.Text = Math.Round(Val(txtSP1.Text) * Common.Only_FirstYear_Tax189)
        Call PenFlows()
    End Sub

    Private Sub PenFlows()
        PensionView.Rows.Clear()
        PensionView2.Rows.Clear()
        ' Option numbers 1 to 10 match the row labels, and the add order fixes the row indices, so
        ' row 6 is the 3% increment option read below.
        Call PensionFlow(Val(txtAge1.Text), 1, (Val(txtSP1.Text)))
        PensionView.Rows.Add("Pension for Life Time", IC(YPen), IC(HPen), IC(QPen), IC(MPen))

        Call PensionFlow(Val(txtAge1.Text), 2, (Val(txtSP1.Text)))
        PensionView.Rows.Add("Min. 5 Yrs + Life Thereafter", IC(YPen), IC(HPen), IC(QPen), IC(MPen))

        Call PensionFlow(Val(txtAge1.Text), 3, (Val(txtSP1.Text)))
        PensionView.Rows.Add("Min. 10 Yrs + Life Thereafter", IC(YPen), IC(HPen), IC(QPen), IC(MPen))

        Call PensionFlow(Val(txtAge1.Text), 4, (Val(txtSP1.Text)))
        PensionView.Rows.Add("Min. 15 Yrs + Life Thereafter", IC(YPen), IC(HPen), IC(QPen), IC(MPen))

        Call PensionFlow(Val(txtAge1.Text), 5, (Val(txtSP1.Text)))
        PensionView.Rows.Add("Min. 20 Yrs + Life Thereafter", IC(YPen), IC(HPen), IC(QPen), IC(MPen))

        Call PensionFlow(Val(txtAge1.Text), 6, (Val(txtSP1.Text)))
        PensionView.Rows.Add("Life with return of Purchase Price", IC(YPen), IC(HPen), IC(QPen), IC(MPen))

        Call PensionFlow(Val(txtAge1.Text), 7, (Val(txtSP1.Text)))
        PensionView.Rows.Add("*Pension with increment of 3%p.a.", IC(YPen), IC(HPen), IC(QPen), IC(MPen))

        Call PensionFlow(Val(txtAge1.Text), 8, (Val(txtSP1.Text)))
        PensionView.Rows.Add("Life & Thereafter to Spouse(50%)", IC(YPen), IC(HPen), IC(QPen), IC(MPen))

        Call PensionFlow(Val(txtAge1.Text), 9, (Val(txtSP1.Text)))
        PensionView.Rows.Add("Life & Thereafter to Spouse(100%)", IC(YPen), IC(HPen), IC(QPen), IC(MPen))

        Call PensionFlow(Val(txtAge1.Text), 10, (Val(txtSP1.Text)))
        PensionView.Rows.Add("Life & Thereafter to Spouse(100%) + Purchase Price", IC(YPen), IC(HPen), IC(QPen), IC(MPen))

        Dim temp, temp2, temp3, temp4, temp5 As Integer
        temp = Val(txtAge1.Text)
        ' The formatted cells carry thousands separators, which are removed before Val parses
        ' them.
        temp2 = Val(Replace(PensionView.Rows(6).Cells(1).Value, ",", ""))
        temp3 = Val(Replace(PensionView.Rows(6).Cells(2).Value, ",", ""))
        temp4 = Val(Replace(PensionView.Rows(6).Cells(3).Value, ",", ""))
        temp5 = Val(Replace(PensionView.Rows(6).Cells(4).Value, ",", ""))

        ' One row is added per age up to 100, and each amount grows 3% and is rounded after each
        ' row: 10000, 10300, 10609.
        For i As Integer = temp To 100
            PensionView2.Rows.Add(i, IC(temp2), IC(temp3), IC(temp4), IC(temp5))

            temp2 = temp2 + (temp2 * 3 / 100)
            temp2 = Math.Round(temp2)

            temp3 = temp3 + (temp3 * 3 / 100)
            temp3 = Math.Round(temp3)

            temp4 = temp4 + (temp4 * 3 / 100)
            temp4 = Math.Round(temp4)

            temp5 = temp5 + (temp5 * 3 / 100)
            temp5 = Math.Round(temp5)
        Next

    End Sub
    ''' <summary>
    ''' Each mode takes its own table rate plus its price-band addition. The divisor is 1000 times
    ''' the payments per year.
    ''' </summary>
    Private Sub PensionFlow(ByVal Age As String, ByVal PT As Integer, ByVal MT As Integer)
        Call calval(Age, "Y", PT)
        Penrate1 = Penrate1 + ddd(MT, "Y")
        YPen = Math.Round(MT * Penrate1 / 1000)
        Call calval(Age, "H", PT)
        Penrate1 = Penrate1 + ddd(MT, "H")
        HPen = Math.Round(MT * Penrate1 / 2000)
        Call calval(Age, "Q", PT)
        Penrate1 = Penrate1 + ddd(MT, "Q")
        QPen = Math.Round(MT * Penrate1 / 4000)
        Call calval(Age, "M", PT)
        Penrate1 = Penrate1 + ddd(MT, "M")
        MPen = Math.Round(MT * Penrate1 / 12000)
    End Sub
    Private Sub calval(ByVal AGE As String, ByVal Modes As String, ByVal PType As Integer)
        Penrate1 = AllCal.JeevanSeltavexFinalTable810w(Val(AGE), Val(PType), Modes)
    End Sub
    Private Function ddd(ByVal Maturity As Integer, ByVal modes As String) As Double
        ddd = 0
        Dim urrentmode As String = modes
        ' The price is rounded down to a whole 1000 before the addition lookup, the same as in
        ' calannuity.
        Maturity = Maturity - (Maturity Mod 1000)
        ddd = AllCal.plan810rateadditions(Maturity, modes)
    End Function


End Class
