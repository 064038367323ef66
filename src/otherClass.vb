' Fills the grid Mainpr.D13 with the current customer's proposal rows and totals their sums
' assured and premiums into hidden text boxes. The totals come from two databases. loads reads the
' proposal rows, writes one grid row per record, and builds the current ("_C") totals and the
' annualised premium. It then calls AddPreviousPolicies, which rebuilds the previous-policy ("_P")
' totals from a second connection. Finally loads adds C and P into the "_T" totals, so the
' previous-policy call must finish before those sums.
Imports System.Data.OleDb
Public Class otherClass
    Dim RowNum As Integer
    ''' <summary>
    ''' These controls are created in code and never added to a form here, so they act only as
    ''' string holders for running totals; each total is re-read with Val before each addition.
    ''' </summary>
    Dim ComboTaxRate As New ComboBox
    Dim txtTSA_C As New TextBox
    Dim txtTSA_P As New TextBox
    Dim txtTACCSA_C As New TextBox
    Dim txtTSA_T As New TextBox
    Dim txtTACCSA_P As New TextBox
    Dim txtTACCSA_T As New TextBox
    Dim txtTTRSA_C As New TextBox
    Dim txtTTRSA_P As New TextBox
    Dim txtTTRSA_T As New TextBox
    Dim txtTCIRSA_C As New TextBox
    Dim txtTCIRSA_P As New TextBox
    Dim txtTCIRSA_T As New TextBox
    Dim txtTotalAP As New TextBox
    Dim txtTSinglePremium As New TextBox
    ''' <summary>
    ''' Resets every total to "0" before reading, so calling loads again rebuilds the totals instead
    ''' of adding onto earlier ones.
    ''' </summary>
    Private Sub loads()
        m.MultiBit = "N"
        ComboTaxRate.Items.Clear()
        ComboTaxRate.Items.Add("00.0")
        ComboTaxRate.Items.Add("10.3")
        ComboTaxRate.Items.Add("20.6")
        ComboTaxRate.Items.Add("30.9")
        ComboTaxRate.Text = Mainpr.cmbTXR03.Text
        txtTSA_C.Text = "0"
        txtTSA_P.Text = "0"
        txtTSA_T.Text = "0"
        txtTACCSA_C.Text = "0"
        txtTACCSA_P.Text = "0"
        txtTACCSA_T.Text = "0"
        txtTTRSA_C.Text = "0"
        txtTTRSA_P.Text = "0"
        txtTTRSA_T.Text = "0"
        txtTCIRSA_C.Text = "0"
        txtTCIRSA_P.Text = "0"
        txtTCIRSA_T.Text = "0"
        txtTotalAP.Text = "0"
        txtTSinglePremium.Text = "0"


        ' RowCount starts at 2 and grows by one for each record read. After n records the grid has
        ' n+2 rows, and rows 0 to n-1 hold data.
        Mainpr.D13.RowCount = 2
        Dim RowNum As Integer = 0
        Dim TotalAnnualPremium As Double = 0

        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader = Nothing
        Dim conn As OleDbConnection

        ' Month and day are left-padded to two digits, so month 3 becomes "03" and TodayDate has
        ' the form YYYYMMDD.
        Dim YR As String = Date.Today.Year
        Dim MH As String = Date.Today.Month
        Dim DY As String = Date.Today.Day
        If MH.Length < 2 Then MH = "0" + MH
        If DY.Length < 2 Then DY = "0" + DY

        Dim TodayDate As String = YR + MH + DY
        Dim strSQL As String = ""
        ' strSQL stays empty unless TodayOldAll is "T". In that case no reader is opened, the loop
        ' below never runs, and the current totals stay at zero.
        If m.TodayOldAll = "T" Then


            ' The "?" placeholder is positional in OleDb, so only the order of the added parameter
            ' matters. CSRNO is concatenated directly into the text.
            strSQL = "select * from inputtopresentation where psrno1=? and " + _
            " csrno=" + CStr(m.CSRNO) + " order by csrno, psrno1,psrno2"
        End If

        conn = New OleDbConnection(m.strConnXLDB)
        Try
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If

        cmd = New OleDbCommand(strSQL, conn)
        ' A Nothing PSRNo1 is sent as an empty string rather than as a null parameter.
        cmd.Parameters.AddWithValue("psrno1", If(m.PSRNo1, ""))
        If strSQL <> "" Then dr = cmd.ExecuteReader
        Do While dr IsNot Nothing AndAlso dr.Read
            If dr.HasRows = False Then Exit Do
            ' Records with these plan codes build their modal premium from the CIRPWB premium
            ' columns. All other plans, in the Else branch, use the chldPWB columns instead.
            If dr("PlanCode") = "41" Or dr("PlanCode") = "041" Or dr("PlanCode") = "50" Or dr("PlanCode") = "051" Or dr("PlanCode") = "102" Or dr("PlanCode") = "184" Or dr("PlanCode") = "185" Or dr("PlanCode") = "159" Then
                Mainpr.D13.Item(0, RowNum).Value = dr("Plancode") & "-" & dr("PolicyTerm") & "-" & dr("PremiumTerm")
                Mainpr.D13.Item(1, RowNum).Value = dr("basesumassured")
                Mainpr.D13.Item(2, RowNum).Value = dr("AccSumAssured")
                Mainpr.D13.Item(3, RowNum).Value = dr("TermSumAssured")
                Mainpr.D13.Item(4, RowNum).Value = dr("CIRsumassured")
                Mainpr.D13.Item(5, RowNum).Value = dr("premiummode")

                ' The mode is chosen by its first character (S, Y, H, Q), while monthly modes must
                ' equal "M-ECS" or "M-ORD" exactly. A mode matching none of these leaves column 6
                ' empty and adds nothing to the annual total.
                If Mid(dr("premiummode"), 1, 1) = "S" Then
                    ' A single premium is shown in the grid but never added to TotalAnnualPremium.
                    ' It is summed separately into txtTSinglePremium.
                    Mainpr.D13.Item(6, RowNum).Value = dr("BaseSinglePremium") + dr("AccSinglePremium") + dr("TrSinglePremium") + dr("CIRSinglePremium")

                ElseIf Mid(dr("premiummode"), 1, 1) = "Y" Then
                    Mainpr.D13.Item(6, RowNum).Value = dr("BaseYlyPremium") + dr("AccYlyPremium") + dr("TrYlyPremium") + dr("CIRylyPremium") + dr("CIRPWBYlyPremium")
                    TotalAnnualPremium = TotalAnnualPremium + dr("BaseYlyPremium") + dr("AccYlyPremium") + dr("TrYlyPremium") + dr("CIRylyPremium") + dr("cirPWBYlyPremium")
                ElseIf Mid(dr("premiummode"), 1, 1) = "H" Then
                    If dr("PlanCode") <> "186" Then
                        Mainpr.D13.Item(6, RowNum).Value = ((dr("BaseHlyPremium") + dr("AccHlyPremium") + dr("TrHlyPremium") + dr("CIRHlyPremium") + dr("CIRPWBHlyPremium")) * 1)
                        ' Half-yearly premiums are doubled to annualise them. For example,
                        ' components summing to 600 show 600 in the grid and add 1200 to the
                        ' total.
                        TotalAnnualPremium = TotalAnnualPremium + ((dr("BaseHlyPremium") + dr("AccHlyPremium") + dr("TrHlyPremium") + dr("CIRHlyPremium") + dr("CIRPWBHlyPremium")) * 2)
                    Else
                        Mainpr.D13.Item(6, RowNum).Value = dr("BaseQlyPremium")
                        TotalAnnualPremium = TotalAnnualPremium + (dr("BaseQlyPremium") * 2)
                    End If
                ElseIf Mid(dr("premiummode"), 1, 1) = "Q" Then
                    Mainpr.D13.Item(6, RowNum).Value = ((dr("BaseQlyPremium") + dr("AccQlyPremium") + dr("TrQlyPremium") + dr("CIRQlyPremium") + dr("CIRPWBQlyPremium")) * 1)
                    ' Quarterly premiums are multiplied by 4. Components summing to 250 display
                    ' 250 and add 1000 to the annual total.
                    TotalAnnualPremium = TotalAnnualPremium + ((dr("BaseQlyPremium") + dr("AccQlyPremium") + dr("TrQlyPremium") + dr("CIRQlyPremium") + dr("CIRPWBQlyPremium")) * 4)
                ElseIf dr("premiummode") = "M-ECS" Then
                    Mainpr.D13.Item(6, RowNum).Value = ((dr("BaseMlyECSPremium") + dr("AccMlyECSPremium") + dr("TrMlyECSPremium") + dr("CIRMlyECSPremium") + dr("CIRPWBMlyECSPremium")) * 1)
                    ' Monthly premiums, for both the ECS and ORD variants, are multiplied by 12 to
                    ' annualise them.
                    TotalAnnualPremium = TotalAnnualPremium + ((dr("BaseMlyECSPremium") + dr("AccMlyECSPremium") + dr("TrMlyECSPremium") + dr("CIRMlyECSPremium") + dr("CIRPWBMlyECSPremium")) * 12)

                ElseIf dr("premiummode") = "M-ORD" Then
                    Mainpr.D13.Item(6, RowNum).Value = ((dr("BaseMlyORDPremium") + dr("AccMlyORDPremium") + dr("TrMlyORDPremium") + dr("CIRMlyORDPremium") + dr("CIRPWBMlyORDPremium")) * 1)
                    TotalAnnualPremium = TotalAnnualPremium + ((dr("BaseMlyORDPremium") + dr("AccMlyORDPremium") + dr("TrMlyORDPremium") + dr("CIRMlyORDPremium") + dr("CIRPWBMlyORDPremium")) * 12)

                End If

                Mainpr.D13.Item(7, RowNum).Value = dr("PSRNO1")
                Mainpr.D13.Item(9, RowNum).Value = dr("CSRNo")
                Mainpr.D13.Item(8, RowNum).Value = dr("PSRNO2")
                Mainpr.D13.Item(10, RowNum).Value = dr("NAME")
                txtTSA_C.Text = Val(txtTSA_C.Text) + dr("basesumassured")
                txtTACCSA_C.Text = Val(txtTACCSA_C.Text) + dr("AccSumAssured")
                txtTTRSA_C.Text = Val(txtTTRSA_C.Text) + dr("TermSumAssured")
                txtTCIRSA_C.Text = Val(txtTCIRSA_C.Text) + dr("cirsumassured")
                ' The text box receives the whole running total each time, not an increment, so
                ' after the loop it holds the sum across all records.
                txtTotalAP.Text = TotalAnnualPremium.ToString
                ' Single-premium columns are added for every record regardless of its mode, so
                ' non-single rows contribute whatever values those columns hold.
                txtTSinglePremium.Text = Val(txtTSinglePremium.Text) + dr("BaseSinglePremium") + dr("AccSinglePremium") + dr("TrSinglePremium") + dr("CIRSinglePremium")

            Else
                Mainpr.D13.Item(0, RowNum).Value = dr("Plancode") & "-" & dr("PolicyTerm") & "-" & dr("PremiumTerm")
                Mainpr.D13.Item(1, RowNum).Value = dr("basesumassured")
                Mainpr.D13.Item(2, RowNum).Value = dr("AccSumAssured")
                Mainpr.D13.Item(3, RowNum).Value = dr("TermSumAssured")
                Mainpr.D13.Item(4, RowNum).Value = dr("CIRsumassured")
                Mainpr.D13.Item(5, RowNum).Value = dr("premiummode")
                If Mid(dr("premiummode"), 1, 1) = "S" Then
                    Mainpr.D13.Item(6, RowNum).Value = dr("BaseSinglePremium") + dr("AccSinglePremium") + dr("TrSinglePremium") + dr("CIRSinglePremium")

                ElseIf Mid(dr("premiummode"), 1, 1) = "Y" Then
                    ' The yearly premium counts once in the annual total, with no multiplier.
                    Mainpr.D13.Item(6, RowNum).Value = dr("BaseYlyPremium") + dr("AccYlyPremium") + dr("TrYlyPremium") + dr("CIRylyPremium") + dr("chldPWBYlyPremium")
                    TotalAnnualPremium = TotalAnnualPremium + dr("BaseYlyPremium") + dr("AccYlyPremium") + dr("TrYlyPremium") + dr("CIRylyPremium") + dr("chldPWBYlyPremium")

                ElseIf Mid(dr("premiummode"), 1, 1) = "H" Then
                    Mainpr.D13.Item(6, RowNum).Value = ((dr("BaseHlyPremium") + dr("AccHlyPremium") + dr("TrHlyPremium") + dr("CIRHlyPremium") + dr("chldPWBHlyPremium")) * 1)
                    TotalAnnualPremium = TotalAnnualPremium + ((dr("BaseHlyPremium") + dr("AccHlyPremium") + dr("TrHlyPremium") + dr("CIRHlyPremium") + dr("chldPWBHlyPremium")) * 2)

                ElseIf Mid(dr("premiummode"), 1, 1) = "Q" Then
                    Mainpr.D13.Item(6, RowNum).Value = ((dr("BaseQlyPremium") + dr("AccQlyPremium") + dr("TrQlyPremium") + dr("CIRQlyPremium") + dr("chldPWBQlyPremium")) * 1)
                    TotalAnnualPremium = TotalAnnualPremium + ((dr("BaseQlyPremium") + dr("AccQlyPremium") + dr("TrQlyPremium") + dr("CIRQlyPremium") + dr("chldPWBQlyPremium")) * 4)

                ElseIf dr("premiummode") = "M-ECS" Then
                    Mainpr.D13.Item(6, RowNum).Value = ((dr("BaseMlyECSPremium") + dr("AccMlyECSPremium") + dr("TrMlyECSPremium") + dr("CIRMlyECSPremium") + dr("chldPWBMlyECSPremium")) * 1)
                    TotalAnnualPremium = TotalAnnualPremium + ((dr("BaseMlyECSPremium") + dr("AccMlyECSPremium") + dr("TrMlyECSPremium") + dr("CIRMlyECSPremium") + dr("chldPWBMlyECSPremium")) * 12)

                ElseIf dr("premiummode") = "M-ORD" Then
                    Mainpr.D13.Item(6, RowNum).Value = ((dr("BaseMlyORDPremium") + dr("AccMlyORDPremium") + dr("TrMlyORDPremium") + dr("CIRMlyORDPremium") + dr("chldPWBMlyORDPremium")) * 1)
                    TotalAnnualPremium = TotalAnnualPremium + ((dr("BaseMlyORDPremium") + dr("AccMlyORDPremium") + dr("TrMlyORDPremium") + dr("CIRMlyORDPremium") + dr("chldPWBMlyORDPremium")) * 12)


                End If
                Mainpr.D13.Item(7, RowNum).Value = dr("PSRNO1")
                Mainpr.D13.Item(9, RowNum).Value = dr("CSRNo")
                Mainpr.D13.Item(8, RowNum).Value = dr("PSRNO2")
                Mainpr.D13.Item(10, RowNum).Value = dr("NAME")
                txtTSA_C.Text = Val(txtTSA_C.Text) + dr("basesumassured")
                txtTACCSA_C.Text = Val(txtTACCSA_C.Text) + dr("AccSumAssured")
                txtTTRSA_C.Text = Val(txtTTRSA_C.Text) + dr("TermSumAssured")
                txtTCIRSA_C.Text = Val(txtTCIRSA_C.Text) + dr("cirsumassured")
                txtTotalAP.Text = TotalAnnualPremium.ToString
                txtTSinglePremium.Text = Val(txtTSinglePremium.Text) + dr("BaseSinglePremium") + dr("AccSinglePremium") + dr("TrSinglePremium") + dr("CIRSinglePremium")

            End If
            ' RowNum advances only after a record has filled its row. It therefore ends equal to
            ' the number of records read.
            RowNum = RowNum + 1
            Mainpr.D13.RowCount = Mainpr.D13.RowCount + 1
        Loop
        ' Column 11 of the last filled row is set True. When no records were read, no row is
        ' marked.
        If RowNum > 0 Then Mainpr.D13.Item(11, RowNum - 1).Value = True
        Finally
        ' The Finally block closes the reader and the connection even when a column conversion
        ' inside the loop throws. conn.Close runs even if Open failed.
        If dr IsNot Nothing Then dr.Close()
        conn.Close()
        conn.Dispose()
        End Try
        conn = Nothing

        ' AddPreviousPolicies opens its own connection after the first one is closed, so the two
        ' readers never overlap.
        AddPreviousPolicies()
        ' Each grand total is current plus previous. For example, a base sum of 500000 now and
        ' 200000 earlier gives txtTSA_T = 700000.
        txtTSA_T.Text = Val(txtTSA_C.Text) + Val(txtTSA_P.Text)
        txtTACCSA_T.Text = Val(txtTACCSA_C.Text) + Val(txtTACCSA_P.Text)
        txtTTRSA_T.Text = Val(txtTTRSA_C.Text) + Val(txtTTRSA_P.Text)
        txtTCIRSA_T.Text = Val(txtTCIRSA_C.Text) + Val(txtTCIRSA_P.Text)

    End Sub

    ''' <summary>
    ''' Rebuilds the four previous-policy sum-assured totals from EarlierPolicies rows that match
    ''' the same CSRNO as the current proposals. It reads through m.strConnAgent rather than the
    ''' proposal database.
    ''' </summary>
    Private Sub AddPreviousPolicies()
        ' The totals are zeroed here rather than by the caller, so this method gives the same
        ' result however often it runs.
        txtTSA_P.Text = "0"
        txtTACCSA_P.Text = "0"
        txtTTRSA_P.Text = "0"
        txtTCIRSA_P.Text = "0"
        Dim strOrderStat As String
        Dim cmd As OleDbCommand = Nothing
        Dim dr As OleDbDataReader = Nothing
        Dim conn As OleDbConnection

        strOrderStat = "select * from EarlierPolicies where  Xcsrno=" + CStr(m.CSRNO)
        conn = New OleDbConnection(m.strConnAgent)
        Try
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        cmd = New OleDbCommand(strOrderStat, conn)
        dr = cmd.ExecuteReader
        Do While dr.Read

            ' xBaseSA is added without a null check. The accidental, term and CIR columns are
            ' checked first, and a null one contributes 0.
            txtTSA_P.Text = Val(txtTSA_P.Text) + dr("xBaseSA")
            If IsDBNull(dr("xaccsa")) Then
                txtTACCSA_P.Text = Val(txtTACCSA_P.Text) + 0
            Else
                txtTACCSA_P.Text = Val(txtTACCSA_P.Text) + dr("xAccSA")

            End If
            If IsDBNull(dr("Xtrsa")) Then
                txtTTRSA_P.Text = Val(txtTTRSA_P.Text) + 0
            Else
                txtTTRSA_P.Text = Val(txtTTRSA_P.Text) + dr("Xtrsa")

            End If
            If IsDBNull(dr("xcirsa")) Then
                txtTCIRSA_P.Text = Val(txtTCIRSA_P.Text) + 0
            Else
                txtTCIRSA_P.Text = Val(txtTCIRSA_P.Text) + dr("xCIRSA")

            End If
        Loop
        Finally
        ' The reader and command are released before the connection is closed, and each step is
        ' guarded for objects that were never created.
        If dr IsNot Nothing Then dr.Close()
        If cmd IsNot Nothing Then cmd.Dispose()
        cmd = Nothing
        conn.Close()
        conn.Dispose()
        End Try
        conn = Nothing
    End Sub


End Class
