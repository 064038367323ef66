' Loads the current proposal's rows from the inputtopresentation table into grid D1, one grid row
' per record, and works out each row's instalment premium from its premium mode. While reading, it
' keeps running totals of the sum-assured columns, the annualised premium and the single premiums
' in the form's text boxes. After the reader and connection are closed, it calls
' AddPreviousPolicies. Only then does it add the current (_C) and previous (_P) text boxes into
' the total (_T) boxes, so that order of calls must stay.
Imports System.Data.OleDb

Partial Public Class seltavex189
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid and all totals from scratch, so it can be called again without doubling
    ''' values. Rows are read only when m.TodayOldAll is "T", filtered by m.PSRNo1 and m.CSRNO.
    ''' </summary>
    Private Sub inputtoPresentationNEW()
        m.MultiBit = "N"
        ' The tax-rate list is refilled with four fixed entries and preset from Mainpr.cmbTXR03.
        ' The last line of this method overwrites that text with ComboTaxRate1.Text.
        ComboTaxRate.Items.Clear()
        ComboTaxRate.Items.Add("00.0")
        ComboTaxRate.Items.Add("10.3")
        ComboTaxRate.Items.Add("20.6")
        ComboTaxRate.Items.Add("30.9")
        ComboTaxRate.Text = Mainpr.cmbTXR03.Text

        ' Every total box starts at "0" because the loop adds to Val of the box's current text; a
        ' leftover value would be counted twice. The _P boxes are not touched again before the _T
        ' sums at the end.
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
        ' The grid starts with two rows and gains one per record read. The row at index lloop
        ' therefore always exists when it is written; after n records RowCount is n + 2.
        D1.RowCount = 2


        Dim lloop As Integer = 0
        Dim LTotalAP As Double = 0

        Dim strSQLIN As String

        Dim pYear, pMonth, pDay As String

        ' The date parts are zero-padded to two characters, e.g. month 3 becomes "03" and day 15
        ' stays "15".
        pYear = Date.Today.Year
        pMonth = Date.Today.Month
        pDay = Date.Today.Day
        If pMonth.Length < 2 Then
            pMonth = "0" & pMonth
        End If

        If pDay.Length < 2 Then
            pDay = "0" & pDay
        End If

        ' The query text stays empty unless TodayOldAll is "T". In that case no command runs and
        ' the reader stays Nothing, so the loop is skipped and the grid and current totals remain
        ' empty and zero. AddPreviousPolicies and the _T sums still run.
        strSQLIN = ""

        If m.TodayOldAll = "T" Then
            ' OleDb binds "?" placeholders by position, not by name, so the two AddWithValue calls
            ' below must stay in the order psrno1 then csrno.
            strSQLIN = "select * from inputtopresentation where psrno1=? and  csrno=? order by csrno, psrno1,psrno2"
        End If
        Dim MyConnIN As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        Dim MyDataReaderIN As OleDbDataReader = Nothing
        ' There is no Catch, so a failed open, query or conversion propagates to the caller. The
        ' Finally still closes the reader and connection first.
        Try
        If MyConnIN.State = ConnectionState.Closed Then
            MyConnIN.Open()
        End If
        Dim MyCommandIN As OleDbCommand = New OleDbCommand(strSQLIN, MyConnIN)
        If m.TodayOldAll = "T" Then
            MyCommandIN.Parameters.AddWithValue("@psrno1", m.PSRNo1)
            MyCommandIN.Parameters.AddWithValue("@csrno", m.CSRNO)
        End If
        If strSQLIN <> "" Then MyDataReaderIN = MyCommandIN.ExecuteReader
        ' The Nothing test keeps the loop from calling Read when no query was executed.
        While MyDataReaderIN IsNot Nothing AndAlso MyDataReaderIN.Read()
            If Not MyDataReaderIN.HasRows Then
                Exit While
            End If
            ' Rows with one of these plan codes take their premium rider component from the CIRPWB
            ' columns. All other plan codes use the chldPWB columns. Apart from that the two
            ' branches fill the grid and totals the same way.
            If MyDataReaderIN.Item("PlanCode") = "41" Or
                MyDataReaderIN.Item("PlanCode") = "041" Or MyDataReaderIN.Item("PlanCode") = "50" Or MyDataReaderIN.Item("PlanCode") = "051" Or
                MyDataReaderIN.Item("PlanCode") = "102" Or MyDataReaderIN.Item("PlanCode") = "184" Or MyDataReaderIN.Item("PlanCode") = "185" Or MyDataReaderIN.Item("PlanCode") = "159" Then
                ' Column 0 shows plan code, policy term and premium term joined by dashes, e.g.
                ' "41-20-15".
                D1.Item(0, lloop).Value = MyDataReaderIN.Item("Plancode") & "-" & MyDataReaderIN.Item("PolicyTerm") & "-" & MyDataReaderIN.Item("PremiumTerm")
                D1.Item(1, lloop).Value = MyDataReaderIN.Item("basesumassured")
                D1.Item(2, lloop).Value = MyDataReaderIN.Item("AccSumAssured")
                D1.Item(3, lloop).Value = MyDataReaderIN.Item("TermSumAssured")
                D1.Item(4, lloop).Value = MyDataReaderIN.Item("CIRsumassured")
                D1.Item(5, lloop).Value = MyDataReaderIN.Item("premiummode")
                ' The mode is chosen by its first character for S, Y, H and Q, but by the full
                ' text for "M-ECS" and "M-ORD". Any other mode leaves column 6 empty and adds
                ' nothing to the annual total.
                If Mid(MyDataReaderIN.Item("premiummode"), 1, 1) = "S" Then
                    ' A single-premium row shows the sum of its four single-premium components. It
                    ' adds nothing to LTotalAP; single premiums are totalled separately below.
                    D1.Item(6, lloop).Value = MyDataReaderIN.Item("BaseSinglePremium") + MyDataReaderIN.Item("AccSinglePremium") + MyDataReaderIN.Item("TrSinglePremium") + MyDataReaderIN.Item("CIRSinglePremium")
                Else
                    If Mid(MyDataReaderIN.Item("premiummode"), 1, 1) = "Y" Then
                        D1.Item(6, lloop).Value = MyDataReaderIN.Item("BaseYlyPremium") + MyDataReaderIN.Item("AccYlyPremium") + MyDataReaderIN.Item("TrYlyPremium") + MyDataReaderIN.Item("CIRylyPremium") + MyDataReaderIN.Item("CIRPWBYlyPremium")
                        ' The annual total adds each instalment times the number of instalments
                        ' per year: yearly 1, half-yearly 2, quarterly 4, monthly 12. For example,
                        ' a quarterly row with components 1000, 200, 0, 300 and 50 shows 1550 and
                        ' adds 6200.
                        LTotalAP = LTotalAP + MyDataReaderIN.Item("BaseYlyPremium") + MyDataReaderIN.Item("AccYlyPremium") + MyDataReaderIN.Item("TrYlyPremium") + MyDataReaderIN.Item("CIRylyPremium") + MyDataReaderIN.Item("cirPWBYlyPremium")

                    Else
                        If Mid(MyDataReaderIN.Item("premiummode"), 1, 1) = "H" Then
                            If MyDataReaderIN.Item("PlanCode") <> "186" Then
                                D1.Item(6, lloop).Value = (MyDataReaderIN.Item("BaseHlyPremium") + MyDataReaderIN.Item("AccHlyPremium") + MyDataReaderIN.Item("TrHlyPremium") + MyDataReaderIN.Item("CIRHlyPremium") + MyDataReaderIN.Item("CIRPWBHlyPremium")) * 1
                                LTotalAP = LTotalAP + (MyDataReaderIN.Item("BaseHlyPremium") + MyDataReaderIN.Item("AccHlyPremium") + MyDataReaderIN.Item("TrHlyPremium") + MyDataReaderIN.Item("CIRHlyPremium") + MyDataReaderIN.Item("CIRPWBHlyPremium")) * 2
                            Else
                                ' In this case only the base quarterly premium is shown, and it is
                                ' doubled into the annual total.
                                D1.Item(6, lloop).Value = MyDataReaderIN.Item("BaseQlyPremium")
                                LTotalAP = LTotalAP + (MyDataReaderIN.Item("BaseQlyPremium") * 2)
                            End If

                        Else
                            If Mid(MyDataReaderIN.Item("premiummode"), 1, 1) = "Q" Then
                                D1.Item(6, lloop).Value = (MyDataReaderIN.Item("BaseQlyPremium") + MyDataReaderIN.Item("AccQlyPremium") + MyDataReaderIN.Item("TrQlyPremium") + MyDataReaderIN.Item("CIRQlyPremium") + MyDataReaderIN.Item("CIRPWBQlyPremium")) * 1
                                LTotalAP = LTotalAP + (MyDataReaderIN.Item("BaseQlyPremium") + MyDataReaderIN.Item("AccQlyPremium") + MyDataReaderIN.Item("TrQlyPremium") + MyDataReaderIN.Item("CIRQlyPremium") + MyDataReaderIN.Item("CIRPWBQlyPremium")) * 4
                            Else
                                If MyDataReaderIN.Item("premiummode") = "M-ECS" Then
                                    D1.Item(6, lloop).Value = (MyDataReaderIN.Item("BaseMlyECSPremium") + MyDataReaderIN.Item("AccMlyECSPremium") + MyDataReaderIN.Item("TrMlyECSPremium") + MyDataReaderIN.Item("CIRMlyECSPremium") + MyDataReaderIN.Item("CIRPWBMlyECSPremium")) * 1
                                    LTotalAP = LTotalAP + (MyDataReaderIN.Item("BaseMlyECSPremium") + MyDataReaderIN.Item("AccMlyECSPremium") + MyDataReaderIN.Item("TrMlyECSPremium") + MyDataReaderIN.Item("CIRMlyECSPremium") + MyDataReaderIN.Item("CIRPWBMlyECSPremium")) * 12
                                Else
                                    If MyDataReaderIN.Item("premiummode") = "M-ORD" Then
                                        D1.Item(6, lloop).Value = (MyDataReaderIN.Item("BaseMlyORDPremium") + MyDataReaderIN.Item("AccMlyORDPremium") + MyDataReaderIN.Item("TrMlyORDPremium") + MyDataReaderIN.Item("CIRMlyORDPremium") + MyDataReaderIN.Item("CIRPWBMlyORDPremium")) * 1
                                        LTotalAP = LTotalAP + (MyDataReaderIN.Item("BaseMlyORDPremium") + MyDataReaderIN.Item("AccMlyORDPremium") + MyDataReaderIN.Item("TrMlyORDPremium") + MyDataReaderIN.Item("CIRMlyORDPremium") + MyDataReaderIN.Item("CIRPWBMlyORDPremium")) * 12
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' Column 8 holds PSRNO2 and column 9 holds CSRNo, so the assignment order here
                ' differs from the column order.
                D1.Item(7, lloop).Value = MyDataReaderIN.Item("PSRNO1")
                D1.Item(9, lloop).Value = MyDataReaderIN.Item("CSRNo")
                D1.Item(8, lloop).Value = MyDataReaderIN.Item("PSRNO2")
                D1.Item(10, lloop).Value = MyDataReaderIN.Item("NAME")

                ' Each sum-assured total is rebuilt from Val of its own box text plus this row's
                ' value. Val reads only the leading number, so text in these boxes must stay plain
                ' numeric for the sums to carry over.
                txtTSA_C.Text = Val(txtTSA_C.Text) + MyDataReaderIN.Item("basesumassured")
                txtTACCSA_C.Text = Val(txtTACCSA_C.Text) + MyDataReaderIN.Item("AccSumAssured")
                txtTTRSA_C.Text = Val(txtTTRSA_C.Text) + MyDataReaderIN.Item("TermSumAssured")
                txtTCIRSA_C.Text = Val(txtTCIRSA_C.Text) + MyDataReaderIN.Item("cirsumassured")
                ' The box is refreshed on every row from the Double accumulator rather than from
                ' its own text. If no row is read, it keeps the "0" set above.
                txtTotalAP.Text = LTotalAP.ToString
                ' Single-premium components are added for every row, whatever its premium mode.
                txtTSinglePremium.Text = Val(txtTSinglePremium.Text) + MyDataReaderIN.Item("BaseSinglePremium") + MyDataReaderIN.Item("AccSinglePremium") + MyDataReaderIN.Item("TrSinglePremium") + MyDataReaderIN.Item("CIRSinglePremium")
            Else
                D1.Item(0, lloop).Value = MyDataReaderIN.Item("Plancode") & "-" & MyDataReaderIN.Item("PolicyTerm") & "-" & MyDataReaderIN.Item("PremiumTerm")
                D1.Item(1, lloop).Value = MyDataReaderIN.Item("basesumassured")
                D1.Item(2, lloop).Value = MyDataReaderIN.Item("AccSumAssured")
                D1.Item(3, lloop).Value = MyDataReaderIN.Item("TermSumAssured")
                D1.Item(4, lloop).Value = MyDataReaderIN.Item("CIRsumassured")
                D1.Item(5, lloop).Value = MyDataReaderIN.Item("premiummode")

                If Mid(MyDataReaderIN.Item("premiummode"), 1, 1) = "S" Then
                    D1.Item(6, lloop).Value = MyDataReaderIN.Item("BaseSinglePremium") + MyDataReaderIN.Item("AccSinglePremium") + MyDataReaderIN.Item("TrSinglePremium") + MyDataReaderIN.Item("CIRSinglePremium")
                Else
                    If Mid(MyDataReaderIN.Item("premiummode"), 1, 1) = "Y" Then
                        ' In this branch the rider component of the yearly, half-yearly, quarterly
                        ' and monthly sums comes from the chldPWB columns.
                        D1.Item(6, lloop).Value = MyDataReaderIN.Item("BaseYlyPremium") + MyDataReaderIN.Item("AccYlyPremium") + MyDataReaderIN.Item("TrYlyPremium") + MyDataReaderIN.Item("CIRylyPremium") + MyDataReaderIN.Item("chldPWBYlyPremium")
                        LTotalAP = LTotalAP + MyDataReaderIN.Item("BaseYlyPremium") + MyDataReaderIN.Item("AccYlyPremium") + MyDataReaderIN.Item("TrYlyPremium") + MyDataReaderIN.Item("CIRylyPremium") + MyDataReaderIN.Item("chldPWBYlyPremium")
                    Else

                        If Mid(MyDataReaderIN.Item("premiummode"), 1, 1) = "H" Then
                            D1.Item(6, lloop).Value = (MyDataReaderIN.Item("BaseHlyPremium") + MyDataReaderIN.Item("AccHlyPremium") + MyDataReaderIN.Item("TrHlyPremium") + MyDataReaderIN.Item("CIRHlyPremium") + MyDataReaderIN.Item("chldPWBHlyPremium")) * 1
                            LTotalAP = LTotalAP + (MyDataReaderIN.Item("BaseHlyPremium") + MyDataReaderIN.Item("AccHlyPremium") + MyDataReaderIN.Item("TrHlyPremium") + MyDataReaderIN.Item("CIRHlyPremium") + MyDataReaderIN.Item("chldPWBHlyPremium")) * 2
                        Else

                            If Mid(MyDataReaderIN.Item("premiummode"), 1, 1) = "Q" Then
                                D1.Item(6, lloop).Value = (MyDataReaderIN.Item("BaseQlyPremium") + MyDataReaderIN.Item("AccQlyPremium") + MyDataReaderIN.Item("TrQlyPremium") + MyDataReaderIN.Item("CIRQlyPremium") + MyDataReaderIN.Item("chldPWBQlyPremium")) * 1
                                LTotalAP = LTotalAP + (MyDataReaderIN.Item("BaseQlyPremium") + MyDataReaderIN.Item("AccQlyPremium") + MyDataReaderIN.Item("TrQlyPremium") + MyDataReaderIN.Item("CIRQlyPremium") + MyDataReaderIN.Item("chldPWBQlyPremium")) * 4
                            Else
                                If MyDataReaderIN.Item("premiummode") = "M-ECS" Then
                                    D1.Item(6, lloop).Value = (MyDataReaderIN.Item("BaseMlyECSPremium") + MyDataReaderIN.Item("AccMlyECSPremium") + MyDataReaderIN.Item("TrMlyECSPremium") + MyDataReaderIN.Item("CIRMlyECSPremium") + MyDataReaderIN.Item("chldPWBMlyECSPremium")) * 1
                                    LTotalAP = LTotalAP + (MyDataReaderIN.Item("BaseMlyECSPremium") + MyDataReaderIN.Item("AccMlyECSPremium") + MyDataReaderIN.Item("TrMlyECSPremium") + MyDataReaderIN.Item("CIRMlyECSPremium") + MyDataReaderIN.Item("chldPWBMlyECSPremium")) * 12
                                Else
                                    If MyDataReaderIN.Item("premiummode") = "M-ORD" Then
                                        D1.Item(6, lloop).Value = (MyDataReaderIN.Item("BaseMlyORDPremium") + MyDataReaderIN.Item("AccMlyORDPremium") + MyDataReaderIN.Item("TrMlyORDPremium") + MyDataReaderIN.Item("CIRMlyORDPremium") + MyDataReaderIN.Item("chldPWBMlyORDPremium")) * 1
                                        LTotalAP = LTotalAP + (MyDataReaderIN.Item("BaseMlyORDPremium") + MyDataReaderIN.Item("AccMlyORDPremium") + MyDataReaderIN.Item("TrMlyORDPremium") + MyDataReaderIN.Item("CIRMlyORDPremium") + MyDataReaderIN.Item("chldPWBMlyORDPremium")) * 12
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                D1.Item(7, lloop).Value = MyDataReaderIN.Item("PSRNO1")
                D1.Item(9, lloop).Value = MyDataReaderIN.Item("CSRNo")
                D1.Item(8, lloop).Value = MyDataReaderIN.Item("PSRNO2")
                D1.Item(10, lloop).Value = MyDataReaderIN.Item("NAME")

                txtTSA_C.Text = Val(txtTSA_C.Text) + MyDataReaderIN.Item("basesumassured")
                txtTACCSA_C.Text = Val(txtTACCSA_C.Text) + MyDataReaderIN.Item("AccSumAssured")
                txtTTRSA_C.Text = Val(txtTTRSA_C.Text) + MyDataReaderIN.Item("TermSumAssured")
                txtTCIRSA_C.Text = Val(txtTCIRSA_C.Text) + MyDataReaderIN.Item("cirsumassured")
                txtTotalAP.Text = LTotalAP.ToString
                txtTSinglePremium.Text = Val(txtTSinglePremium.Text) + MyDataReaderIN.Item("BaseSinglePremium") + MyDataReaderIN.Item("AccSinglePremium") + MyDataReaderIN.Item("TrSinglePremium") + MyDataReaderIN.Item("CIRSinglePremium")
            End If
            ' lloop counts the records written so far and is the index of the next grid row.
            ' Growing RowCount after each record leaves one empty row past the last record.
            lloop = lloop + 1
            D1.RowCount = D1.RowCount + 1
        End While
        ' Column 11 is set True only on the last filled row, at index lloop - 1. With no records
        ' nothing is marked, which also avoids index -1.
        If lloop > 0 Then
            D1.Item(11, lloop - 1).Value = True

        End If
        Finally
            ' The reader is closed before its connection; the reader stays Nothing when no query
            ' was run.
            If MyDataReaderIN IsNot Nothing Then
                MyDataReaderIN.Close()
            End If
            MyConnIN.Close()
            MyConnIN.Dispose()
        End Try
        MyConnIN = Nothing
        ' AddPreviousPolicies runs only after the connection above is closed and disposed.
        AddPreviousPolicies()
        ' Each total is current plus previous, both read through Val. For example, _C "500000" and
        ' _P "250000" give _T 750000.
        txtTSA_T.Text = Val(txtTSA_C.Text) + Val(txtTSA_P.Text)
        txtTACCSA_T.Text = Val(txtTACCSA_C.Text) + Val(txtTACCSA_P.Text)
        txtTTRSA_T.Text = Val(txtTTRSA_C.Text) + Val(txtTTRSA_P.Text)
        txtTCIRSA_T.Text = Val(txtTCIRSA_C.Text) + Val(txtTCIRSA_P.Text)
        ' This replaces the tax rate preset from Mainpr.cmbTXR03 at the start of the method.
        ComboTaxRate.Text = ComboTaxRate1.Text
    End Sub


End Class
