' Part of the presentation form that computes the figures for a policy illustration. It looks up a
' guaranteed maturity rate by entry age and term, and it projects a plan 165 fund value one year
' at a time with a per-age deduction. It also reads per-age mortality charges and a customer's
' contact details from an OleDb database, and it returns settlement-option amounts from a fixed
' table. Every routine writes its results to class-level fields rather than returning them.
' fvBOY165 carries each year's closing fund into the next call, so the yearly projection must be
' called in policy-year order.
Option Strict Off
Option Explicit On
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a lookup key by padding entry age and term to two digits each and joining them. For
    ''' example, age 5 and term 12 give "0512", which Val turns into 512 before it is passed to q.
    ''' The rate is then read back from q.NewSystemJSMatV into GMARate. Values of three or more
    ''' digits are not padded, so the key simply grows longer.
    ''' </summary>
    Private Sub CalculateGuaranteedMatAmount(ByVal EntryAge, ByVal polterm)
        Dim strTemp1 As String
        Dim strTemp2 As String
        Dim strTemp3 As String

        GMARate = 0
        strTemp1 = EntryAge.ToString
        strTemp2 = polterm.ToString
        If strTemp1.Length < 2 Then strTemp1 = "0" & strTemp1
        If strTemp2.Length < 2 Then strTemp2 = "0" & strTemp2
        strTemp3 = strTemp1 & strTemp2
        q.GetJSMatV(Val(strTemp3))
        GMARate = q.NewSystemJSMatV
    End Sub
    ''' <summary>
    ''' Projects one policy year of the plan 165 fund. It reads fvBOY165 as the opening balance and
    ''' leaves the closing balance in both fvEOY165 and fvBOY165. It also sets PLAN165svmatVALUE,
    ''' xMlyPrmBase and GMARate as side effects.
    ''' </summary>
    Private Sub CalculateSVcumMatVal165(ByVal xSA, ByVal xlaRate, ByVal xEntryAge, ByVal xAge, ByVal xPoltermCtr, ByVal xinvestiblepremium, ByVal xMlyPremium165)

        ' The rate table is rebuilt on every call. Only ages 18 to 74 are filled, so any other age
        ' from 0 to 101 reads 0 and gives no deduction. An age outside 0 to 101 throws an index
        ' error.
        ReDim mrate(0 To 101)
        Dim fv As Double
        mrate(18) = 1.15
        mrate(19) = 1.2
        mrate(20) = 1.25
        mrate(21) = 1.29
        mrate(22) = 1.33
        mrate(23) = 1.36
        mrate(24) = 1.39
        mrate(25) = 1.42
        mrate(26) = 1.43
        mrate(27) = 1.45
        mrate(28) = 1.46
        mrate(29) = 1.46
        mrate(30) = 1.46
        mrate(31) = 1.46
        mrate(32) = 1.5
        mrate(33) = 1.56
        mrate(34) = 1.64
        mrate(35) = 1.73
        mrate(36) = 1.85
        mrate(37) = 1.99
        mrate(38) = 2.15
        mrate(39) = 2.33
        mrate(40) = 2.57
        mrate(41) = 2.81
        mrate(42) = 3.02
        mrate(43) = 3.25
        mrate(44) = 3.54
        mrate(45) = 3.89
        mrate(46) = 4.3
        mrate(47) = 4.77
        mrate(48) = 5.3
        mrate(49) = 5.9
        mrate(50) = 6.56
        mrate(51) = 7.27
        mrate(52) = 8.05
        mrate(53) = 8.9
        mrate(54) = 9.8
        mrate(55) = 10.76
        mrate(56) = 11.79
        mrate(57) = 12.87
        mrate(58) = 13.78
        mrate(59) = 14.94
        mrate(60) = 16.34
        mrate(61) = 17.99
        mrate(62) = 19.88
        mrate(63) = 22.01
        mrate(64) = 24.39
        mrate(65) = 27.02
        mrate(66) = 28.4
        mrate(67) = 32.02
        mrate(68) = 36.03
        mrate(69) = 40.47
        mrate(70) = 45.37
        mrate(71) = 50.78
        mrate(72) = 56.74
        mrate(73) = 63.3
        mrate(74) = 70.51

        xMlyPrmBase = 0
        GMARate = 0
        CalculateGuaranteedMatAmount(xEntryAge, xPoltermCtr)
        ' The premium base is a 250th of the sum assured, and mgma scales GMARate by base times
        ' 10/1000. For example, SA 250000 gives a base of 1000, and GMARate 50 then gives mgma
        ' 500.
        xMlyPrmBase = xSA / 250
        Dim mgma As Double
        mgma = GMARate * xMlyPrmBase * 10 / 1000

        Dim e_t1 As Double
        e_t1 = mrate(xAge)
        Dim fcb_t1 As Double
        ' Accumulated premium counts only completed years, which is the counter minus one. In the
        ' first year it is therefore 0.
        fcb_t1 = (xinvestiblepremium) * (xPoltermCtr - 1)

        Dim bb As Double
        bb = 0
        ' The add-on is 25% of mgma when the counter is exactly 10 and 30% when it is above 10. It
        ' is 0 otherwise.
        If xPoltermCtr <> 10 Then
            If xPoltermCtr > 10 Then bb = mgma * 300 / 1000 Else bb = 0
        Else
            bb = mgma * 250 / 1000
        End If

        ' The deduction is the per-thousand age rate applied to the amount at risk beyond the
        ' opening fund. For example, rate 1.15 on 100000 + 0 + 0 − 0 gives 115. A negative result,
        ' which happens when the fund exceeds that amount, is clamped to 0 so it never adds to the
        ' fund.
        fv = Math.Round(((e_t1) * (xSA + fcb_t1 + bb - fvBOY165)) / 1000)
        If fv < 0 Then fv = 0
        ' The closing fund is the opening fund plus the premium minus the deduction, rounded, and
        ' then grown by the rate. For example, 0 + 10000 − 115 = 9885, which grows to 10675.8 at
        ' 8%.
        fvEOY165 = Math.Round((fvBOY165 + xinvestiblepremium) - fv)
        ' Converts the percentage to a fraction. The parameter is ByVal, so the caller's value is
        ' unchanged.
        xlaRate = xlaRate / 100
        fvEOY165 = fvEOY165 * (1 + xlaRate)
        fvBOY165 = fvEOY165
        ' Reports mgma before the first year or when the growth rate is zero. Otherwise it reports
        ' the projected closing fund.
        If xPoltermCtr < 1 Then PLAN165svmatVALUE = mgma Else If xlaRate * 100 <> 0 Then PLAN165svmatVALUE = fvEOY165 Else PLAN165svmatVALUE = mgma

    End Sub
    ''' <summary>
    ''' Reads the LC column for the given age into MC. When no row matches, MC keeps whatever value
    ''' it held from an earlier call.
    ''' </summary>
    Private Sub calmortcharge(ByVal xage)
        Dim Strsql As String
        Dim rsPyrs As OleDb.OleDbDataReader
        Dim rsCmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection

        Strsql = "select LC from mortrates193 where age = ?"
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If (conn.State = ConnectionState.Closed) Then conn.Open()
        rsCmd = New OleDb.OleDbCommand(Strsql, conn)
        rsCmd.Parameters.AddWithValue("?", xage)
        rsPyrs = rsCmd.ExecuteReader
        rsPyrs.Read()

        If rsPyrs.HasRows Then
            MC = rsPyrs("LC")
        End If
        conn.Close()
        conn.Dispose()
        conn = Nothing
        rsCmd.Dispose()
        rsCmd = Nothing
    End Sub
    ''' <summary>
    ''' Follows the same pattern as calmortcharge but reads mortrates811 into MR811. A missing age
    ''' likewise leaves the previous MR811 in place.
    ''' </summary>
    Private Sub calmortcharge811(ByVal xage)
        Dim Strsql As String
        Dim rsPyrs As OleDb.OleDbDataReader
        Dim rsCmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection

        Strsql = "select mortrate811 from mortrates811 where age = ?"
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If (conn.State = ConnectionState.Closed) Then conn.Open()
        rsCmd = New OleDb.OleDbCommand(Strsql, conn)
        rsCmd.Parameters.AddWithValue("?", xage)
        rsPyrs = rsCmd.ExecuteReader
        rsPyrs.Read()

        If rsPyrs.HasRows Then
            MR811 = rsPyrs("mortrate811")
        End If
        conn.Close()
        conn.Dispose()
        conn = Nothing
        rsCmd.Dispose()
        rsCmd = Nothing
    End Sub
    Private Sub CBGraph_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Checking this box enables Compose. Unchecking it never disables the button again.
    ''' </summary>
    Private Sub chFABrateX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chFABrateX.CheckedChanged
        If chFABrateX.CheckState = CheckState.Checked Then btnCompose.Enabled = True
    End Sub
    ''' <summary>
    ''' Behaves like the box above: checking enables Compose, and unchecking leaves it enabled.
    ''' </summary>
    Private Sub chIRRx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chIRRx.CheckedChanged
        If chIRRx.CheckState = CheckState.Checked Then btnCompose.Enabled = True
    End Sub
    ''' <summary>
    ''' Copies the matching customer's title, name, address, mobile number and email into form
    ''' fields. It assumes a row exists, because the columns are read without checking whether Read
    ''' succeeded.
    ''' </summary>
    Private Sub CollectNameAndAddress(ByVal csrno)
        Dim Strsql As String
        Dim rs As OleDb.OleDbDataReader
        Dim rsCmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Strsql = "select * from customernameandaddress where xcsrno= ?"
        conn = New OleDb.OleDbConnection(m.strConnXLDB)
        If (conn.State = ConnectionState.Closed) Then conn.Open()
        rsCmd = New OleDb.OleDbCommand(Strsql, conn)
        rsCmd.Parameters.AddWithValue("?", csrno)
        rs = rsCmd.ExecuteReader
        rs.Read()

        csrnametitle = rs("csrnametitle")
        csrname = rs("csrname")
        csradd = rs("csradd")
        csrmobile = rs("csrmobileno")
        csremailid = rs("csremailid")

        rsCmd.Dispose()
        rsCmd = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing

        ' Sending email is offered only when the address is longer than five characters. Shorter
        ' values leave the button in its current state.
        If csremailid.Length > 5 Then btnSendEmail.Enabled = True

    End Sub
    ''' <summary>
    ''' Fixed table for spreading a payout over 2 to 10 years. So_Amt depends only on the number of
    ''' years, while So_RiskCover falls row by row to 0 in the final row. For example, 3 years at
    ''' row 2 gives 352.93 and 332.95. Any combination not listed, such as a row beyond the year
    ''' count, leaves both fields unchanged.
    ''' </summary>
    Private Sub SettlementOption(ByVal So_Yrs As Integer, ByVal So_row As Integer)
        If So_Yrs = 2 And So_row = 1 Then So_Amt = 514.56 : So_RiskCover = 485.43
        If So_Yrs = 2 And So_row = 2 Then So_Amt = 514.56 : So_RiskCover = 0
        If So_Yrs = 3 And So_row = 1 Then So_Amt = 352.93 : So_RiskCover = 647.06
        If So_Yrs = 3 And So_row = 2 Then So_Amt = 352.93 : So_RiskCover = 332.95
        If So_Yrs = 3 And So_row = 3 Then So_Amt = 352.93 : So_RiskCover = 0
        If So_Yrs = 4 And So_row = 1 Then So_Amt = 272.26 : So_RiskCover = 727.76
        If So_Yrs = 4 And So_row = 2 Then So_Amt = 272.26 : So_RiskCover = 499.16
        If So_Yrs = 4 And So_row = 3 Then So_Amt = 272.26 : So_RiskCover = 256.85
        If So_Yrs = 4 And So_row = 4 Then So_Amt = 272.26 : So_RiskCover = 0
        If So_Yrs = 5 And So_row = 1 Then So_Amt = 223.96 : So_RiskCover = 776.04
        If So_Yrs = 5 And So_row = 2 Then So_Amt = 223.96 : So_RiskCover = 598.64
        If So_Yrs = 5 And So_row = 3 Then So_Amt = 223.96 : So_RiskCover = 410.6
        If So_Yrs = 5 And So_row = 4 Then So_Amt = 223.96 : So_RiskCover = 211.28
        If So_Yrs = 5 And So_row = 5 Then So_Amt = 223.96 : So_RiskCover = 0
        If So_Yrs = 6 And So_row = 1 Then So_Amt = 191.85 : So_RiskCover = 808.14
        If So_Yrs = 6 And So_row = 2 Then So_Amt = 191.85 : So_RiskCover = 664.78
        If So_Yrs = 6 And So_row = 3 Then So_Amt = 191.85 : So_RiskCover = 512.82
        If So_Yrs = 6 And So_row = 4 Then So_Amt = 191.85 : So_RiskCover = 351.74
        If So_Yrs = 6 And So_row = 5 Then So_Amt = 191.85 : So_RiskCover = 180.99
        If So_Yrs = 6 And So_row = 6 Then So_Amt = 191.85 : So_RiskCover = 0
        If So_Yrs = 7 And So_row = 1 Then So_Amt = 169 : So_RiskCover = 831.05
        If So_Yrs = 7 And So_row = 2 Then So_Amt = 169 : So_RiskCover = 711.91
        If So_Yrs = 7 And So_row = 3 Then So_Amt = 169 : So_RiskCover = 585.62
        If So_Yrs = 7 And So_row = 4 Then So_Amt = 169 : So_RiskCover = 451.75
        If So_Yrs = 7 And So_row = 5 Then So_Amt = 169 : So_RiskCover = 309.85
        If So_Yrs = 7 And So_row = 6 Then So_Amt = 169 : So_RiskCover = 159.44
        If So_Yrs = 7 And So_row = 7 Then So_Amt = 169 : So_RiskCover = 0
        If So_Yrs = 8 And So_row = 1 Then So_Amt = 151.92 : So_RiskCover = 848.07
        If So_Yrs = 8 And So_row = 2 Then So_Amt = 151.92 : So_RiskCover = 747.03
        If So_Yrs = 8 And So_row = 3 Then So_Amt = 151.92 : So_RiskCover = 639.93
        If So_Yrs = 8 And So_row = 4 Then So_Amt = 151.92 : So_RiskCover = 526.41
        If So_Yrs = 8 And So_row = 5 Then So_Amt = 151.92 : So_RiskCover = 406.08
        If So_Yrs = 8 And So_row = 6 Then So_Amt = 151.92 : So_RiskCover = 278.53
        If So_Yrs = 8 And So_row = 7 Then So_Amt = 151.92 : So_RiskCover = 143.32
        If So_Yrs = 8 And So_row = 8 Then So_Amt = 151.92 : So_RiskCover = 0
        If So_Yrs = 9 And So_row = 1 Then So_Amt = 138.7 : So_RiskCover = 861.29
        If So_Yrs = 9 And So_row = 2 Then So_Amt = 138.7 : So_RiskCover = 774.27
        If So_Yrs = 9 And So_row = 3 Then So_Amt = 138.7 : So_RiskCover = 682.03
        If So_Yrs = 9 And So_row = 4 Then So_Amt = 138.7 : So_RiskCover = 584.25
        If So_Yrs = 9 And So_row = 5 Then So_Amt = 138.7 : So_RiskCover = 480.61
        If So_Yrs = 9 And So_row = 6 Then So_Amt = 138.7 : So_RiskCover = 370.75
        If So_Yrs = 9 And So_row = 7 Then So_Amt = 138.7 : So_RiskCover = 254.29
        If So_Yrs = 9 And So_row = 8 Then So_Amt = 138.7 : So_RiskCover = 130.85
        If So_Yrs = 9 And So_row = 9 Then So_Amt = 138.7 : So_RiskCover = 0
        If So_Yrs = 10 And So_row = 1 Then So_Amt = 128.18 : So_RiskCover = 871.85
        If So_Yrs = 10 And So_row = 2 Then So_Amt = 128.18 : So_RiskCover = 795.98
        If So_Yrs = 10 And So_row = 3 Then So_Amt = 128.18 : So_RiskCover = 715.56
        If So_Yrs = 10 And So_row = 4 Then So_Amt = 128.18 : So_RiskCover = 630.31
        If So_Yrs = 10 And So_row = 5 Then So_Amt = 128.18 : So_RiskCover = 539.95
        If So_Yrs = 10 And So_row = 6 Then So_Amt = 128.18 : So_RiskCover = 444.16
        If So_Yrs = 10 And So_row = 7 Then So_Amt = 128.18 : So_RiskCover = 342.63
        If So_Yrs = 10 And So_row = 8 Then So_Amt = 128.18 : So_RiskCover = 235.01
        If So_Yrs = 10 And So_row = 9 Then So_Amt = 128.18 : So_RiskCover = 120.93
        If So_Yrs = 10 And So_row = 10 Then So_Amt = 128.18 : So_RiskCover = 0
    End Sub

End Class
