' Loads the saved plan rows for the current proposal and customer into the grid D1 when
' m.TodayOldAll is "T", and builds running sum-assured and premium totals on the form. Each row's
' displayed premium is one installment for its premium mode. txtTotalAP holds the annualised
' regular premium across rows, and txtTSinglePremium the single-premium columns. After the reader
' and connection are closed, AddPreviousPolicies is called and each _T total is formed from its _C
' and _P boxes, so the _P values must be in place by then. The tax rate combo is finally taken
' from seltavex189 and the form is hidden.
Imports System.Security.Cryptography
Imports System.Data.SQLite
Partial Public Class inputtoPresentationNEW
    Inherits System.Windows.Forms.Form

#Region "INPUT TO PRESENTAION"
    Private Sub inputtoPresentationNEW_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        m.MultiBit = "N"
        ' Fills the four fixed tax rate choices and then shows the rate currently selected on
        ' Mainpr; this value is replaced again at the end of the load.
        ComboTaxRate.Items.Clear()
        ComboTaxRate.Items.Add("00.0")
        ComboTaxRate.Items.Add("10.3")
        ComboTaxRate.Items.Add("20.6")
        ComboTaxRate.Items.Add("30.9")
        ComboTaxRate.Text = Mainpr.cmbTXR03.Text
        ' All totals start at "0" so the Val() accumulations below begin from zero on every load.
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
        ' Two rows give a spare blank row, because the loop writes into row cnt and then adds one
        ' more, so the row being written always exists.
        D1.RowCount = 2
        Dim cnt As Integer = 0
        Dim sum1 As Double = 0

        Dim tyear As String
        Dim tmonth As String
        Dim tday As String
        ' Builds today's date as yyyymmdd text; a single-digit month such as 3 is padded to "03"
        ' before joining.
        tyear = DateTime.Today.Year
        tmonth = DateTime.Today.Month
        tday = DateTime.Today.Day
        If tmonth.Length < 2 Then
            tmonth = "0" & tmonth
        End If
        If tday.Length < 2 Then
            tday = "0" & tday
        End If
        Dim Tempdate As String = tyear & tmonth & tday

        Dim sqlStmt As String = ""

        ' Only the "T" case sets a query. With any other value sqlStmt stays empty, no reader is
        ' opened, and the grid and current totals keep their starting values.
        If m.TodayOldAll = "T" Then
            sqlStmt = "select * from inputtopresentation where psrno1=? and  csrno=? order by csrno, psrno1,psrno2"
        End If
        Dim I2C1 As New OleDb.OleDbConnection(m.strConnXLDB)
        Dim I2RD As OleDb.OleDbDataReader = Nothing
        Try
        If I2C1.State = ConnectionState.Closed Then
            I2C1.Open()
        End If
        Dim I2cmd As New OleDb.OleDbCommand(sqlStmt, I2C1)
        ' OleDb binds ? placeholders by position, so these two parameters must be added in the
        ' same order as psrno1 and csrno appear in the query; a Nothing PSRNo1 is sent as an empty
        ' string.
        I2cmd.Parameters.AddWithValue("@psrno1", If(m.PSRNo1, ""))
        I2cmd.Parameters.AddWithValue("@csrno", m.CSRNO)
        If sqlStmt <> "" Then I2RD = I2cmd.ExecuteReader()
        While I2RD IsNot Nothing AndAlso I2RD.Read()
            If I2RD.HasRows = False Then Exit While
            ' Plan codes in this list take the waiver premium from the CIRPWB columns; all other
            ' plans use the chldPWB columns instead.
            If I2RD("PlanCode") = "41" Or I2RD("PlanCode") = "041" Or I2RD("PlanCode") = "50" Or I2RD("PlanCode") = "051" _
                Or I2RD("PlanCode") = "102" Or I2RD("PlanCode") = "184" Or I2RD("PlanCode") = "185" Or I2RD("PlanCode") = "159" Then
                D1.Item(0, cnt).Value = I2RD("Plancode") & "-" & I2RD("PolicyTerm") & "-" & I2RD("PremiumTerm")
                D1.Item(1, cnt).Value = (I2RD("basesumassured"))
                D1.Item(2, cnt).Value = (I2RD("AccSumAssured"))
                D1.Item(3, cnt).Value = (I2RD("TermSumAssured"))
                D1.Item(4, cnt).Value = (I2RD("CIRsumassured"))

                D1.Item(5, cnt).Value = (I2RD("premiummode"))
                ' Modes S, Y, H and Q are matched on their first letter, but monthly modes must
                ' equal "M-ECS" or "M-ORD" exactly. Any other mode leaves column 6 blank and adds
                ' nothing to sum1.
                If Mid(I2RD("premiummode"), 1, 1) = "S" Then
                    ' Single premiums are shown in the grid but not added to sum1, which holds
                    ' only regular annualised premium.
                    D1.Item(6, cnt).Value = (I2RD("BaseSinglePremium")) + (I2RD("AccSinglePremium")) + (I2RD("TrSinglePremium")) + (I2RD("CIRSinglePremium"))

                ElseIf Mid(I2RD("premiummode"), 1, 1) = "Y" Then
                    D1.Item(6, cnt).Value = (I2RD("BaseYlyPremium")) + (I2RD("AccYlyPremium")) + (I2RD("TrYlyPremium")) + (I2RD("CIRylyPremium")) + (I2RD("CIRPWBYlyPremium"))
                    'TOTAL ANNUAL PREMIUM USED FOR PRESENRATION
                    sum1 = sum1 + (I2RD("BaseYlyPremium")) + (I2RD("AccYlyPremium")) + (I2RD("TrYlyPremium")) + (I2RD("CIRylyPremium")) + (I2RD("cirPWBYlyPremium"))
                ElseIf Mid(I2RD("premiummode"), 1, 1) = "H" Then
                    If I2RD("PlanCode") <> "186" Then
                        D1.Item(6, cnt).Value = ((I2RD("BaseHlyPremium")) + (I2RD("AccHlyPremium")) + (I2RD("TrHlyPremium")) + (I2RD("CIRHlyPremium")) + (I2RD("CIRPWBHlyPremium"))) * 1
                        ' Column 6 shows one installment while sum1 gets the yearly amount:
                        ' half-yearly times 2, quarterly times 4, monthly times 12. For example,
                        ' quarterly components totalling 1,000 show 1000 and add 4,000.
                        sum1 += ((I2RD("BaseHlyPremium")) + (I2RD("AccHlyPremium")) + (I2RD("TrHlyPremium")) + (I2RD("CIRHlyPremium")) + (I2RD("CIRPWBHlyPremium"))) * 2
                    Else
                        D1.Item(6, cnt).Value = (I2RD("BaseQlyPremium"))
                        sum1 += (I2RD("BaseQlyPremium")) * 2
                    End If
                ElseIf Mid(I2RD("premiummode"), 1, 1) = "Q" Then
                    D1.Item(6, cnt).Value = ((I2RD("BaseQlyPremium")) + (I2RD("AccQlyPremium")) + (I2RD("TrQlyPremium")) + (I2RD("CIRQlyPremium")) + (I2RD("CIRPWBQlyPremium"))) * 1
                    sum1 += ((I2RD("BaseQlyPremium")) + (I2RD("AccQlyPremium")) + (I2RD("TrQlyPremium")) + (I2RD("CIRQlyPremium")) + (I2RD("CIRPWBQlyPremium"))) * 4
                ElseIf I2RD("premiummode") = "M-ECS" Then
                    D1.Item(6, cnt).Value = ((I2RD("BaseMlyECSPremium")) + (I2RD("AccMlyECSPremium")) + (I2RD("TrMlyECSPremium")) + (I2RD("CIRMlyECSPremium")) + (I2RD("CIRPWBMlyECSPremium"))) * 1
                    sum1 += ((I2RD("BaseMlyECSPremium")) + (I2RD("AccMlyECSPremium")) + (I2RD("TrMlyECSPremium")) + (I2RD("CIRMlyECSPremium")) + (I2RD("CIRPWBMlyECSPremium"))) * 12
                ElseIf I2RD("premiummode") = "M-ORD" Then
                    D1.Item(6, cnt).Value = ((I2RD("BaseMlyORDPremium")) + (I2RD("AccMlyORDPremium")) + (I2RD("TrMlyORDPremium")) + (I2RD("CIRMlyORDPremium")) + (I2RD("CIRPWBMlyORDPremium"))) * 1
                    sum1 += ((I2RD("BaseMlyORDPremium")) + (I2RD("AccMlyORDPremium")) + (I2RD("TrMlyORDPremium")) + (I2RD("CIRMlyORDPremium")) + (I2RD("CIRPWBMlyORDPremium"))) * 12
                End If

            Else
                D1.Item(0, cnt).Value = I2RD("Plancode") & "-" & I2RD("PolicyTerm") & "-" & I2RD("PremiumTerm")
                D1.Item(1, cnt).Value = (I2RD("basesumassured"))
                D1.Item(2, cnt).Value = (I2RD("AccSumAssured"))
                D1.Item(3, cnt).Value = (I2RD("TermSumAssured"))
                D1.Item(4, cnt).Value = (I2RD("CIRsumassured"))
                D1.Item(5, cnt).Value = (I2RD("premiummode"))
                If Mid(I2RD("premiummode"), 1, 1) = "S" Then
                    D1.Item(6, cnt).Value = (I2RD("BaseSinglePremium")) + (I2RD("AccSinglePremium")) + (I2RD("TrSinglePremium")) + (I2RD("CIRSinglePremium"))

                ElseIf Mid(I2RD("premiummode"), 1, 1) = "Y" Then
                    D1.Item(6, cnt).Value = (I2RD("BaseYlyPremium")) + (I2RD("AccYlyPremium")) + (I2RD("TrYlyPremium")) + (I2RD("CIRylyPremium")) + (I2RD("chldPWBYlyPremium"))
                    'TOTAL ANNUAL PREMIUM USED FOR PRESENRATION
                    sum1 = sum1 + (I2RD("BaseYlyPremium")) + (I2RD("AccYlyPremium")) + (I2RD("TrYlyPremium")) + (I2RD("CIRylyPremium")) + (I2RD("chldPWBYlyPremium"))

                ElseIf Mid(I2RD("premiummode"), 1, 1) = "H" Then
                    D1.Item(6, cnt).Value = ((I2RD("BaseHlyPremium")) + (I2RD("AccHlyPremium")) + (I2RD("TrHlyPremium")) + (I2RD("CIRHlyPremium")) + (I2RD("chldPWBHlyPremium"))) * 1
                    sum1 += ((I2RD("BaseHlyPremium")) + (I2RD("AccHlyPremium")) + (I2RD("TrHlyPremium")) + (I2RD("CIRHlyPremium")) + (I2RD("chldPWBHlyPremium"))) * 2


                ElseIf Mid(I2RD("premiummode"), 1, 1) = "Q" Then
                    D1.Item(6, cnt).Value = ((I2RD("BaseQlyPremium")) + (I2RD("AccQlyPremium")) + (I2RD("TrQlyPremium")) + (I2RD("CIRQlyPremium")) + (I2RD("chldPWBQlyPremium"))) * 1
                    sum1 += ((I2RD("BaseQlyPremium")) + (I2RD("AccQlyPremium")) + (I2RD("TrQlyPremium")) + (I2RD("CIRQlyPremium")) + (I2RD("chldPWBQlyPremium"))) * 4


                ElseIf I2RD("premiummode") = "M-ECS" Then
                    D1.Item(6, cnt).Value = ((I2RD("BaseMlyECSPremium")) + (I2RD("AccMlyECSPremium")) + (I2RD("TrMlyECSPremium")) + (I2RD("CIRMlyECSPremium")) + (I2RD("chldPWBMlyECSPremium"))) * 1
                    sum1 += ((I2RD("BaseMlyECSPremium")) + (I2RD("AccMlyECSPremium")) + (I2RD("TrMlyECSPremium")) + (I2RD("CIRMlyECSPremium")) + (I2RD("chldPWBMlyECSPremium"))) * 12
                ElseIf I2RD("premiummode") = "M-ORD" Then
                    D1.Item(6, cnt).Value = ((I2RD("BaseMlyORDPremium")) + (I2RD("AccMlyORDPremium")) + (I2RD("TrMlyORDPremium")) + (I2RD("CIRMlyORDPremium")) + (I2RD("chldPWBMlyORDPremium"))) * 1
                    sum1 += ((I2RD("BaseMlyORDPremium")) + (I2RD("AccMlyORDPremium")) + (I2RD("TrMlyORDPremium")) + (I2RD("CIRMlyORDPremium")) + (I2RD("chldPWBMlyORDPremium"))) * 12
                End If

            End If
            ' Columns 7 to 10 keep the row's proposal and customer numbers and the name alongside
            ' the figures.
            D1.Item(7, cnt).Value = (I2RD("PSRNO1"))
            D1.Item(9, cnt).Value = (I2RD("CSRNo"))
            D1.Item(8, cnt).Value = (I2RD("PSRNO2"))
            D1.Item(10, cnt).Value = (I2RD("NAME"))

            ' Each current-policy box accumulates by reading its own text back with Val, so the
            ' text must stay numeric between rows.
            txtTSA_C.Text = Val(txtTSA_C.Text) + (I2RD("basesumassured"))
            txtTACCSA_C.Text = Val(txtTACCSA_C.Text) + (I2RD("AccSumAssured"))
            txtTTRSA_C.Text = Val(txtTTRSA_C.Text) + (I2RD("TermSumAssured"))
            txtTCIRSA_C.Text = Val(txtTCIRSA_C.Text) + (I2RD("cirsumassured"))
            txtTotalAP.Text = sum1.ToString
            ' The four single-premium columns are added for every row, whatever its premium mode.
            txtTSinglePremium.Text = Val(txtTSinglePremium.Text) + (I2RD("BaseSinglePremium")) + (I2RD("AccSinglePremium")) + (I2RD("TrSinglePremium")) + (I2RD("CIRSinglePremium"))

            cnt = cnt + 1
            ' Adds the spare row needed for the next iteration, so the grid ends with one blank
            ' row after the data.
            D1.RowCount = D1.RowCount + 1

        End While
        If cnt > 0 Then
            ' Marks only the last filled row in column 11.
            D1.Item(11, cnt - 1).Value = True
        End If
        Finally
            ' Runs even if the query or a row conversion throws, so the reader and connection are
            ' always released.
            If I2RD IsNot Nothing Then I2RD.Close()
        I2C1.Close()
        I2C1.Dispose()
        End Try
        I2C1 = Nothing
        AddPreviousPolicies()
        ' Grand totals combine current and previous figures. They are computed after
        ' AddPreviousPolicies, so whatever it leaves in the _P boxes is included.
        txtTSA_T.Text = Val(txtTSA_C.Text) + Val(txtTSA_P.Text)
        txtTACCSA_T.Text = Val(txtTACCSA_C.Text) + Val(txtTACCSA_P.Text)
        txtTTRSA_T.Text = Val(txtTTRSA_C.Text) + Val(txtTTRSA_P.Text)
        txtTCIRSA_T.Text = Val(txtTCIRSA_C.Text) + Val(txtTCIRSA_P.Text)
        ' Overrides the Mainpr rate set earlier with the rate from seltavex189.
        ComboTaxRate.Text = seltavex189.ComboTaxRate1.Text
        ' The form hides as soon as loading finishes; its controls keep the computed values while
        ' hidden.
        Me.Hide()

    End Sub
#End Region


End Class
