' Fills grid D1 with one row per record of the inputtopresentation table that matches the two
' serial numbers, and adds up the form's total text boxes. ShowInGrid first sets every total box
' to zero, then reads matching records through an OleDb reader. For each record it writes plan,
' sum-assured, mode, instalment premium and identity columns. It also adds the sums assured, the
' single premiums and an annualised premium to the running totals. The plan code picks which of
' two rider premium column sets feeds the premium figures, and the premium mode picks the
' instalment column set and its annualising factor.
Partial Public Class seltavex189
    Inherits System.Windows.Forms.Form

    Private Sub ShowInGrid()

        ' Every total box is added to through Val of its own text later on, so these resets stop a
        ' repeat call from stacking on the totals of an earlier call.
        txtTSA_C.Text = 0 'Total sum assured base
        txtTSA_P.Text = 0 'Total sum assured prev
        txtTSA_T.Text = 0 'Total sum assured total

        txtTACCSA_C.Text = 0 'Total acc sum assured base
        txtTACCSA_P.Text = 0 'Total acc sum assured prev
        txtTACCSA_T.Text = 0 'Total acc sum assured total

        txtTTRSA_C.Text = 0 'Total term rider sum assured base
        txtTTRSA_P.Text = 0 'Total term rider sum assured prev
        txtTTRSA_T.Text = 0 'Total term rider sum assured total

        txtTCIRSA_C.Text = 0 'Total cir rider sum assured base
        txtTCIRSA_P.Text = 0 'Total cir rider sum assured prev
        txtTCIRSA_T.Text = 0 'Total cir rider sum assured total
        txtTotalAP.Text = 0 'Total annualized premium
        txtTSinglePremium.Text = 0


        ' Running annualised premium over all rows. Single-premium rows never add to it.
        Dim tmppremium As Double
        tmppremium = 0
        Dim m_row As Integer
        ' RowCount is raised by one after each record, so it stays two ahead of m_row and the row
        ' being written always exists.
        D1.RowCount = 2

        m_row = 0

        ' OleDb binds "?" placeholders by position, not by name, so the two AddWithValue calls
        ' below must stay in this order.
        Dim sql As String = "select * from inputtopresentation where psrno1=? and  csrno=?"
        Dim m_conn As New OleDb.OleDbConnection(m.strConnXLDB)
        ' The connection is opened before the Try, so if Open throws, the Finally block does not
        ' run for it.
        If (m_conn.State = ConnectionState.Closed) Then m_conn.Open()
        Dim m_cmd As New OleDb.OleDbCommand(sql, m_conn)
        Dim m_rd As OleDb.OleDbDataReader = Nothing
        Try
        m_cmd.Parameters.AddWithValue("psrno1", m.PSRNo1)
        m_cmd.Parameters.AddWithValue("csrno", m.CSRNO)
        m_rd = m_cmd.ExecuteReader
        While m_rd.Read

            If (m_rd.HasRows) Then
                ' Both the plain and zero-padded forms of each code are listed, so "41" and "041"
                ' take the same path. Codes in this list go to the Else branch, which reads
                ' chldPWB premium columns. All other codes read CIRPWB columns.
                If Not (m_rd!PlanCode = "41" Or m_rd!PlanCode = "041" Or m_rd!PlanCode = "50" Or m_rd!PlanCode = "050" Or m_rd!PlanCode = "51" Or m_rd!PlanCode = "051" Or m_rd!PlanCode = "102" Or m_rd!PlanCode = "184" Or m_rd!PlanCode = "185" Or m_rd!PlanCode = "159") Then
                    D1(0, m_row).Value = m_rd!Plancode & "-" & m_rd!PolicyTerm & "-" & m_rd!PremiumTerm
                    D1(1, m_row).Value = m_rd!basesumassured
                    D1(2, m_row).Value = m_rd!AccSumAssured
                    D1(3, m_row).Value = m_rd!TermSumAssured
                    D1(4, m_row).Value = m_rd!CIRsumassured
                    D1(5, m_row).Value = m_rd!premiummode
                    ' S, Y, H and Q are matched on the first character only, while the two monthly
                    ' modes must match "M-ECS" or "M-ORD" exactly. Any other mode leaves column 6
                    ' unset and adds nothing to tmppremium.
                    If Mid(m_rd!premiummode, 1, 1) = "S" Then
                        D1(6, m_row).Value = m_rd!BaseSinglePremium + m_rd!AccSinglePremium + m_rd!TrSinglePremium + m_rd!CIRSinglePremium
                    ElseIf Mid(m_rd!premiummode, 1, 1) = "Y" Then
                        D1(6, m_row).Value = m_rd!BaseYlyPremium + m_rd!AccYlyPremium + m_rd!TrYlyPremium + m_rd!CIRylyPremium + m_rd!CIRPWBYlyPremium
                        tmppremium = tmppremium + m_rd!BaseYlyPremium + m_rd!AccYlyPremium + m_rd!TrYlyPremium + m_rd!CIRylyPremium + m_rd!cirPWBYlyPremium
                    ElseIf Mid(m_rd!premiummode, 1, 1) = "H" Then
                        ' The grid shows the single instalment (factor 1), while the total is
                        ' annualised. For example, a half-yearly instalment of 1500 shows 1500 and
                        ' adds 3000.
                        D1(6, m_row).Value = (m_rd!BaseHlyPremium + m_rd!AccHlyPremium + m_rd!TrHlyPremium + m_rd!CIRHlyPremium + m_rd!CIRPWBHlyPremium) * 1
                        tmppremium = tmppremium + (m_rd!BaseHlyPremium + m_rd!AccHlyPremium + m_rd!TrHlyPremium + m_rd!CIRHlyPremium + m_rd!CIRPWBHlyPremium) * 2
                    ElseIf Mid(m_rd!premiummode, 1, 1) = "Q" Then
                        D1(6, m_row).Value = (m_rd!BaseQlyPremium + m_rd!AccQlyPremium + m_rd!TrQlyPremium + m_rd!CIRQlyPremium + m_rd!CIRPWBQlyPremium) * 1
                        ' Quarterly instalments are multiplied by 4. An instalment of 1000 adds
                        ' 4000 to the annual total.
                        tmppremium = tmppremium + (m_rd!BaseQlyPremium + m_rd!AccQlyPremium + m_rd!TrQlyPremium + m_rd!CIRQlyPremium + m_rd!CIRPWBQlyPremium) * 4
                    ElseIf m_rd!premiummode = "M-ECS" Then
                        D1(6, m_row).Value = (m_rd!BaseMlyECSPremium + m_rd!AccMlyECSPremium + m_rd!TrMlyECSPremium + m_rd!CIRMlyECSPremium + m_rd!CIRPWBMlyECSPremium) * 1
                        ' Both monthly modes annualise by 12, so a 500 instalment adds 6000.
                        tmppremium = tmppremium + (m_rd!BaseMlyECSPremium + m_rd!AccMlyECSPremium + m_rd!TrMlyECSPremium + m_rd!CIRMlyECSPremium + m_rd!CIRPWBMlyECSPremium) * 12
                    ElseIf m_rd!premiummode = "M-ORD" Then
                        D1(6, m_row).Value = (m_rd!BaseMlyORDPremium + m_rd!AccMlyORDPremium + m_rd!TrMlyORDPremium + m_rd!CIRMlyORDPremium + m_rd!CIRPWBMlyORDPremium) * 1
                        tmppremium = tmppremium + (m_rd!BaseMlyORDPremium + m_rd!AccMlyORDPremium + m_rd!TrMlyORDPremium + m_rd!CIRMlyORDPremium + m_rd!CIRPWBMlyORDPremium) * 12
                    End If

                    ' Column 8 holds PSRNO2 and column 9 holds CSRNo, even though they are
                    ' assigned in the other order.
                    D1(7, m_row).Value = m_rd!PSRNO1
                    D1(9, m_row).Value = m_rd!CSRNo
                    D1(8, m_row).Value = m_rd!PSRNO2
                    D1(10, m_row).Value = m_rd!NAME

                    ' Val turns the box text back into a number before the field is added, and the
                    ' sum is written back as text.
                    txtTSA_C.Text = Val(txtTSA_C.Text) + m_rd!basesumassured
                    txtTACCSA_C.Text = Val(txtTACCSA_C.Text) + m_rd!AccSumAssured
                    txtTTRSA_C.Text = Val(txtTTRSA_C.Text) + m_rd!TermSumAssured
                    txtTCIRSA_C.Text = Val(txtTCIRSA_C.Text) + m_rd!cirsumassured
                    ' Overwritten on every row with the running value, so after the loop it holds
                    ' the full annualised total.
                    txtTotalAP.Text = tmppremium.ToString
                    ' The four single-premium fields are added for every row, whatever its premium
                    ' mode.
                    txtTSinglePremium.Text = Val(txtTSinglePremium.Text) + m_rd!BaseSinglePremium + m_rd!AccSinglePremium + m_rd!TrSinglePremium + m_rd!CIRSinglePremium
                Else

                    ' Same layout and totals as the branch above. Only the fifth premium component
                    ' differs, coming from the chldPWB columns rather than the CIRPWB ones.
                    D1(0, m_row).Value = m_rd!Plancode & "-" & m_rd!PolicyTerm & "-" & m_rd!PremiumTerm
                    D1(1, m_row).Value = m_rd!basesumassured
                    D1(2, m_row).Value = m_rd!AccSumAssured
                    D1(3, m_row).Value = m_rd!TermSumAssured
                    D1(4, m_row).Value = m_rd!CIRsumassured
                    D1(5, m_row).Value = m_rd!premiummode
                    If Mid(m_rd!premiummode, 1, 1) = "S" Then
                        D1(6, m_row).Value = m_rd!BaseSinglePremium + m_rd!AccSinglePremium + m_rd!TrSinglePremium + m_rd!CIRSinglePremium
                    ElseIf Mid(m_rd!premiummode, 1, 1) = "Y" Then
                        D1(6, m_row).Value = m_rd!BaseYlyPremium + m_rd!AccYlyPremium + m_rd!TrYlyPremium + m_rd!CIRylyPremium + m_rd!chldPWBYlyPremium
                        tmppremium = tmppremium + m_rd!BaseYlyPremium + m_rd!AccYlyPremium + m_rd!TrYlyPremium + m_rd!CIRylyPremium + m_rd!chldPWBYlyPremium
                    ElseIf Mid(m_rd!premiummode, 1, 1) = "H" Then
                        D1(6, m_row).Value = (m_rd!BaseHlyPremium + m_rd!AccHlyPremium + m_rd!TrHlyPremium + m_rd!CIRHlyPremium + m_rd!chldPWBHlyPremium) * 1
                        tmppremium = tmppremium + (m_rd!BaseHlyPremium + m_rd!AccHlyPremium + m_rd!TrHlyPremium + m_rd!CIRHlyPremium + m_rd!chldPWBHlyPremium) * 2
                    ElseIf Mid(m_rd!premiummode, 1, 1) = "Q" Then
                        D1(6, m_row).Value = (m_rd!BaseQlyPremium + m_rd!AccQlyPremium + m_rd!TrQlyPremium + m_rd!CIRQlyPremium + m_rd!chldPWBQlyPremium) * 1
                        tmppremium = tmppremium + (m_rd!BaseQlyPremium + m_rd!AccQlyPremium + m_rd!TrQlyPremium + m_rd!CIRQlyPremium + m_rd!chldPWBQlyPremium) * 4
                    ElseIf m_rd!premiummode = "M-ECS" Then
                        D1(6, m_row).Value = (m_rd!BaseMlyECSPremium + m_rd!AccMlyECSPremium + m_rd!TrMlyECSPremium + m_rd!CIRMlyECSPremium + m_rd!chldPWBMlyECSPremium) * 1
                        tmppremium = tmppremium + (m_rd!BaseMlyECSPremium + m_rd!AccMlyECSPremium + m_rd!TrMlyECSPremium + m_rd!CIRMlyECSPremium + m_rd!chldPWBMlyECSPremium) * 12
                    ElseIf m_rd!premiummode = "M-ORD" Then
                        D1(6, m_row).Value = (m_rd!BaseMlyORDPremium + m_rd!AccMlyORDPremium + m_rd!TrMlyORDPremium + m_rd!CIRMlyORDPremium + m_rd!chldPWBMlyORDPremium) * 1
                        tmppremium = tmppremium + (m_rd!BaseMlyORDPremium + m_rd!AccMlyORDPremium + m_rd!TrMlyORDPremium + m_rd!CIRMlyORDPremium + m_rd!chldPWBMlyORDPremium) * 12
                    End If
                    D1(7, m_row).Value = m_rd!PSRNO1
                    D1(9, m_row).Value = m_rd!CSRNo
                    D1(8, m_row).Value = m_rd!PSRNO2
                    D1(10, m_row).Value = m_rd!NAME

                    txtTSA_C.Text = Val(txtTSA_C.Text) + m_rd!basesumassured
                    txtTACCSA_C.Text = Val(txtTACCSA_C.Text) + m_rd!AccSumAssured
                    txtTTRSA_C.Text = Val(txtTTRSA_C.Text) + m_rd!TermSumAssured
                    txtTCIRSA_C.Text = Val(txtTCIRSA_C.Text) + m_rd!cirsumassured
                    txtTotalAP.Text = tmppremium.ToString
                    txtTSinglePremium.Text = Val(txtTSinglePremium.Text) + m_rd!BaseSinglePremium + m_rd!AccSinglePremium + m_rd!TrSinglePremium + m_rd!CIRSinglePremium
                End If
                ' Rows are only advanced for records actually written, so the grid has no gaps.
                m_row = m_row + 1
                D1.RowCount = D1.RowCount + 1
            End If
        End While
        Finally
        ' Runs whether the read finishes or throws. The reader is closed before the command and
        ' the connection it depends on.
        If m_rd IsNot Nothing Then m_rd.Close()
        m_cmd.Dispose() : m_cmd = Nothing
        m_conn.Close() : m_conn.Dispose() : m_conn = Nothing
        End Try

    End Sub

End Class
