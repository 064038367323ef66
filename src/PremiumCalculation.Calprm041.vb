' Works out the plan 41 modal premium from the form fields and adds a rider premium based on the
' proposer's age, then writes the totals to this form and to POLICY_MASTER. The sum assured is
' capped and rounded first, and the entry age is taken after CalAge. A rate is then read from
' TPrates and the discounts are applied. The result is checked against a 1200 annual minimum for
' the yearly, half-yearly or quarterly mode. Failed checks set flags, and the label block at the
' end turns each flag into one message before the method exits.
Imports System.Data.OleDb
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    Private Sub Calprm041()
        Dim SApl As Boolean = False
        Dim BIprem As Boolean = False
        Dim bihyprem As Boolean = False
        Dim biqyprem As Boolean = False
        Dim blnMsgShown As Boolean = False
        Dim enoughprem As Boolean = False
        Dim PoTerm As Integer = CInt(pmpolicyterm.Text)
        Dim PTerm As Integer = CInt(pmpremiumterm.Text)
        Dim EntAge As Integer

        Dim SumAssured As Double
        Dim Premium As Double
        Dim Mode As String = pmMODE.Text
        Dim BAge As Integer
        EntAge = 0
        SumAssured = Val(PMSumAssured.Text)
        Premium = 0

        CalAge(pmdocdd.Text, pmdocmm.Text, pmdocyyyy.Text, pmdobdd.Text, pmdobmm.Text, pmdobyyyy.Text)
        If Val(PMSumAssured.Text) > 10000000 Then
            PMSumAssured.Text = "10000000"
            MsgBox("Sum Assured Reduced to maximum of 100,00,000.", MsgBoxStyle.Information, u.strCompany)
        End If
        ' The cap runs before the rounding, so the value left is at most 10000000 and a multiple
        ' of 5000. For example, 123456 has a remainder of 3456 and becomes 120000.
        If Val(PMSumAssured.Text) Mod 5000 > 0 Then
            PMSumAssured.Text = Val(PMSumAssured.Text) - Val(PMSumAssured.Text) Mod 5000
            MsgBox("Sum Assured made multiple of 5000.", MsgBoxStyle.Information, u.strCompany)
        End If
        SumAssured = Val(PMSumAssured.Text)
        ' The entry age is the diffyyyy value read after the CalAge call, which gets the
        ' commencement date and birth date parts.
        EntryAge.Text = diffyyyy
        EntAge = Val(EntryAge.Text)
        ' Only the first letter of the mode is checked. Any other mode sets enoughprem, so selbi
        ' finds no flag and exits without computing anything.
        If Mid(pmMODE.Text, 1, 1) <> "Y" And Mid(pmMODE.Text, 1, 1) <> "H" And Mid(pmMODE.Text, 1, 1) <> "Q" Then
            MsgBox("Mly / Single Mode not allowed", MsgBoxStyle.Information, u.strCompany)
            enoughprem = True
            GoTo selbi
        End If

        Dim sqlnewT As String
        sqlnewT = "select rate from TPrates where planno=41 and premterm =" & PTerm & " and age=" & EntAge
        Dim connnewT As New OleDbConnection(u.strConnXLDB)
        If connnewT.State = ConnectionState.Open Then connnewT.Close()
        connnewT.Open()
        Dim cmdnewT As New OleDbCommand(sqlnewT, connnewT)
        Dim drnewT As OleDbDataReader = cmdnewT.ExecuteReader
        drnewT.Read()
        ' TPrate is reset here so that a missing table row leaves a rate of 0 rather than a value
        ' from an earlier calculation.
        TPrate = 0
        If drnewT.HasRows Then
            TPrate = drnewT.Item("rate")
        End If

        connnewT.Close()
        connnewT.Dispose()
        connnewT = Nothing
        cmdnewT.Dispose()
        cmdnewT = Nothing

        Dim moda As Integer = 0
        Dim moddis As Double = 0
        Dim dis5lac As Double = 0

        ' The rebate per thousand is 0 below 55000, 0.5 from 55000 to 100000, and 1 above 100000.
        If SumAssured >= 55000 Then
            dis5lac = If(SumAssured >= 55000 And SumAssured <= 100000, 0.5, 1)
        Else
            dis5lac = 0
        End If
        If Mid(pmMODE.Text, 1, 1) = "Y" Then
            moda = 1
            moddis = 1.5
            ' The 1200 minimum is tested on the annual figure, before it is divided by the mode.
            ' With TPrate 50 and SumAssured 100000, the yearly premium is (50 - 0.75 - 0.5) * 100
            ' = 4875.
            Premium = (TPrate - TPrate * moddis / 100 - dis5lac) * SumAssured / 1000
            biqyprem = Premium < 1200
            If Not biqyprem Then Premium = Math.Round(Premium / moda)
        End If
        ' The mode blocks are nested, so at most one of the three minimum flags can be set.
        If Not biqyprem Then
            If Mid(pmMODE.Text, 1, 1) = "H" Then
                moda = 2
                moddis = 0
                Premium = (TPrate - TPrate * moddis / 100 - dis5lac) * SumAssured / 1000
                bihyprem = Premium < 1200
                ' With the same inputs, the half-yearly premium is 4950 / 2 = 2475.
                If Not bihyprem Then Premium = Math.Round(Premium / moda)
            End If
            If Not bihyprem Then
                If Mid(pmMODE.Text, 1, 1) = "Q" Then
                    moda = 4
                    moddis = 0
                    Premium = (TPrate - TPrate * moddis / 100 - dis5lac) * SumAssured / 1000
                    BIprem = Premium < 1200
                    ' For quarterly, 4950 / 4 = 1237.5, and Math.Round gives 1238 because it
                    ' rounds halves to the even number.
                    If Not BIprem Then Premium = Math.Round(Premium / moda)
                End If
                If Not BIprem Then
                    BAge = 0
                    ' A blank or non-numeric proposer age skips the rider and leaves enoughprem
                    ' False. After its message, selbi falls through EndLc and exits.
                    If txtPropAge.Text <> "" And IsNumeric(txtPropAge.Text) Then
                        BAge = Val(txtPropAge.Text)
                        SApl = BAge < 18
                        If Not SApl Then
                            ' The rider duration is 21 minus the entry age, so an entry age of 5
                            ' looks up duration 16.
                            Dim BPolicyTerm As Integer = 21 - Val(EntryAge.Text)
                            Dim sqlBW As String = ""
                            ' Because BAge is an Integer, these bands cover every age of 18 or
                            ' more, and each band picks one column of the same row.
                            If BAge < 26 Then
                                sqlBW = "select age025  as PWBrate from PWBrates102and109  where duration =" & BPolicyTerm

                            ElseIf BAge > 25 And BAge < 31 Then
                                sqlBW = "select age2631 as PWBrate from PWBrates102and109  where duration =" & BPolicyTerm
                            ElseIf BAge > 30 And BAge < 36 Then
                                sqlBW = "select age3135 as PWBrate from PWBrates102and109  where duration =" & BPolicyTerm
                            ElseIf BAge > 35 And BAge < 41 Then
                                sqlBW = "select age3640 as PWBrate from PWBrates102and109  where duration =" & BPolicyTerm
                            ElseIf BAge > 40 And BAge < 46 Then
                                sqlBW = "select age4145 as PWBrate from PWBrates102and109  where duration =" & BPolicyTerm
                            ElseIf BAge > 45 Then
                                sqlBW = "select age4650 as PWBrate from PWBrates102and109  where duration =" & BPolicyTerm
                            End If

                            Dim connBW As New OleDbConnection(u.strConnXLDB)
                            If connBW.State = ConnectionState.Open Then connBW.Close()
                            connBW.Open()
                            Dim cmdBW As New OleDbCommand(sqlBW, connBW)
                            Dim drBW As OleDbDataReader = cmdBW.ExecuteReader
                            drBW.Read()
                            Dim Bw As Double = 0
                            If drBW.HasRows Then
                                Bw = drBW.Item("pwbrate")
                            End If

                            connBW.Close()
                            connBW.Dispose()
                            connBW = Nothing
                            cmdBW.Dispose()
                            cmdBW = Nothing

                            ' The rider is calculated on the modal basic premium, not on the sum
                            ' assured.
                            txtPWBsa.Text = Premium
                            ' In non-yearly modes the rate is a plain percentage: 2475 at a rate
                            ' of 4 gives 99. In yearly mode the same 1.5% discount is applied to
                            ' the rate: 4875 * 3.94 / 100 = 192.075, which rounds to 192.
                            If Mid(pmMODE.Text, 1, 1) <> "Y" Then
                                Bw = Bw / 100
                                txtPWBprm.Text = Val(txtPWBsa.Text) * Bw
                            Else
                                txtPWBprm.Text = Math.Round(Val(txtPWBsa.Text) * (Bw - Bw * 1.5 / 100) / 100)

                            End If

                            txtPWBprm.Text = Math.Round(Val(txtPWBprm.Text) + 0)

                            txtBasicSAModalPremium.Text = Premium
                            ' The total is the rider premium plus the basic premium, and it is
                            ' copied to POLICY_MASTER so both forms show the same figure.
                            txtTotalModalPremium.Text = Val(txtPWBprm.Text) + Premium
                            POLICY_MASTER.txtTotalModalPremium.Text = txtTotalModalPremium.Text
                            enoughprem = True
                        End If

                    Else
                        MsgBox("Please enter proposer's age")
                    End If
                End If
            End If
        End If


' Each handler below clears its own flag, shows its message, sets blnMsgShown and jumps back here.
' The loop stops once no flag is left.
selbi:
        If SApl Then GoTo SAp
        If BIprem Then GoTo Bip
        If bihyprem Then GoTo bihy
        If biqyprem Then GoTo biqy
        ' After a message has been shown, or when nothing finished, control falls into EndLc,
        ' which resets blnMsgShown before the exit.
        If blnMsgShown = False And enoughprem = True Then GoTo Endcode
EndLc:
        blnMsgShown = False
Endcode:
        Exit Sub
SAp:
        SApl = False
        MsgBox("Proposer's Age less than 18 years", MsgBoxStyle.Information, u.strCompany)
        blnMsgShown = True
        GoTo selbi
Bip:
        BIprem = False
        MsgBox("Annualised Premium less than 1200/-.", MsgBoxStyle.Information, u.strCompany)
        blnMsgShown = True
        GoTo selbi
bihy:
        bihyprem = False
        MsgBox("Annualised Premium less than 1200/-.", MsgBoxStyle.Information, u.strCompany)
        blnMsgShown = True
        GoTo selbi
biqy:
        biqyprem = False
        MsgBox("Annualised Premium less than 1200/-.", MsgBoxStyle.Information, u.strCompany)
        blnMsgShown = True
        GoTo selbi
    End Sub

End Class
