' Works out projected surrender, loan and maturity figures for several plans and stores them on
' the policy's NewPolicyMaster row. Each calculation routine checks the mode and any rate the user
' types in, and reads rate tables through u.strConnXLDB. It then passes its results to
' DoUpdatePolmasWithvalues, which writes them through u.strConnAgent, and calls ShowData to
' refresh the form. The 805, 808 and 809 routines take entry age from the EntryAge805 field.
' docalculations88 shares class fields such as StatusCode, VestedBonus, SVrate, SV and LV with the
' helpers it calls.
Imports System.Data.OleDb
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the fund projection twice. The first run covers only the completed years up to FUP and
    ''' gives the deposit value and surrender value. The second run starts from an empty fund and
    ''' covers the whole term, giving the maturity value.
    ''' </summary>
    Private Sub docalculations805(ByVal xpol As String, ByVal xModalprm As Double, ByVal xPolTerm As Integer, ByVal xPPT As Integer, ByVal xmode As String, ByVal xdoc As String, ByVal xfup As String)


        '==========================================================================
        ' Feature           : CALCULATIOS FOR JEEVAN MADHUR PLAN WITHOUT RIDER
        ' Page Ref          : PS 57 TO PS 73 JEEVAN MADHUR
        ' Note              : THERE WILL BE NO SURRENDER OR LOAN IN THIS POLICY
        '==========================================================================

        Dim xCurrentPolicyyear, xEntryAge, xYear As Integer
        xCurrentPolicyyear = xPolTerm
        ' Age for the first policy year; the mortality lookup for year n uses this age plus n
        ' minus 1.
        xEntryAge = EntryAge805
        xYear = 0
        Dim xPrevGAP As Double
        Dim xGAP As Double
        xPrevGAP = 0
        xGAP = 0
        Dim xSA, ixi, xDA As Double
        xSA = Val(txtSA.Text)
        Dim sInterestRate As Double
        sInterestRate = Val(InputBox("Please enter projected Additional Interest of Bima Account I in the range of 1 to 4."))
        ' Val returns 0 for non-numeric text, so anything other than exactly 1, 2, 3 or 4 stops
        ' here and nothing is written.
        If sInterestRate <> 1 And sInterestRate <> 2 And sInterestRate <> 3 And sInterestRate <> 4 Then
            Dim xxans As Integer = Fix(MsgBox("Additional Interest in Bima Account I is high:" + xpol + ".", MsgBoxStyle.Information, u.strCompany))
            Exit Sub
        End If

        ' Entering 2 gives 0.02, so each yearly growth factor below becomes 1.08.
        ixi = sInterestRate / 100
        Dim xAnnualPrem As Double
        ' The modal premium becomes a yearly amount, because the projection adds one year at a
        ' time.
        If xmode = "Y" Then
            xAnnualPrem = xModalprm
        ElseIf xmode = "H" Then
            xAnnualPrem = xModalprm * 2
        ElseIf xmode = "Q" Then
            xAnnualPrem = xModalprm * 4
        ElseIf xmode = "M" Then
            xAnnualPrem = xModalprm * 12
        Else
            Dim xxans As Integer = Fix(MsgBox("Incorrect mode in bima account I Policy No." + xpol + ".", MsgBoxStyle.Information, u.strCompany))
            Exit Sub
        End If
        Dim cn As New OleDb.OleDbConnection(u.strConnXLDB)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        ' An Exit Sub anywhere inside this block still runs the Finally, so the connection is
        ' always closed.
        Try
        Dim mm, effmm As Integer
        ' FUP is read as MM/YYYY and DOC as DD/MM/YYYY; both become a month count of year times 12
        ' plus month.
        mm = Val(Mid((xfup), 4, 4)) * 12 + Val(Mid((xfup), 1, 2))
        effmm = Val(Mid((xdoc), 7, 4)) * 12 + Val(Mid((xdoc), 4, 2))
        mm = mm - effmm
        Dim effage As Integer
        ' Keeps only whole years, so a 30-month gap gives (30 - 6) / 12 = 2.
        effage = Int((mm - (mm Mod 12)) / 12)
        ' If less than one full year has passed, or more years than the term, nothing is computed
        ' or saved.
        If effage < 1 Or effage > xPolTerm Then Exit Sub
        Do While xYear < effage
            xYear = xYear + 1
            '  EXPENSE ALLOCATION
            Dim xExpence As Double
            ' Share of the premium taken as expense: 27.5% in year 1, 7.5% in years 2 and 3, and
            ' 5% after that.
            xExpence = If(xYear = 1, 0.275, If(xYear = 2 Or xYear = 3, 0.075, 0.05))
            ' MORTALITY RATE FOR THE ATTAINED AGE
            Dim xMortRate As Double
            xMortRate = 0
            Dim cmd As New OleDbCommand("select Mrate from mortrates805806 where age=" + CStr(xEntryAge + xYear - 1), cn)
            Dim rdr As OleDbDataReader = cmd.ExecuteReader()
            rdr.Read()
            ' With no table row for that age the rate stays 0, so that year carries no mortality
            ' charge.
            If rdr.HasRows Then xMortRate = rdr("Mrate")
            ' step 1 GMSFiBAP = (GSAiBAPa + GAPai-1) x zap x 1.14
            Dim GMSFiBAP As Double
            ' Example: a sum assured of 100000, an empty fund and a rate of 2 per thousand give
            ' 100000 × 2 / 1000 × 1.14 = 228.
            GMSFiBAP = (xSA + xPrevGAP) * xMortRate / 1000 * 1.14
            '
            ' Step 2 GLPFiBAP = GPiBAPa - GEiBAP - GMSFiBAP
            Dim GLPFiBAP As Double
            ' With a yearly premium of 10000 in year 1: 10000 - 2750 - 228 = 7022.
            GLPFiBAP = xAnnualPrem - xAnnualPrem * xExpence - GMSFiBAP
            ' Step 3 GAPai = (GLPFiBAP + GAPai-1) x (it + 1.06)
            Dim xint As Double
            xint = ixi + 1.06
            ' With the factor 1.08: 7022 × 1.08 = 7583.76, which rounds to 7584. That amount
            ' becomes the opening fund for the next year.
            xGAP = Math.Round((GLPFiBAP + xPrevGAP) * xint)
            xPrevGAP = xGAP
            rdr.Close()
            cmd.Dispose()
        Loop
        ' xPrevGAP is reset before the next loop, so it starts from an empty fund.
        xDA = xGAP
        Dim SViBAP As Double
        ' The surrender value is 60% of the fund at FUP. Any result below 1000 is set to zero.
        SViBAP = Math.Round(xDA * 0.6)
        If SViBAP < 1000 Then
            SViBAP = 0
        End If
        Dim ccc As Integer
        ccc = 0
        xPrevGAP = 0
        ' Runs for every year of the term, using the same rates as the first loop.
        Do While ccc < xCurrentPolicyyear
            ccc = ccc + 1
            '  EXPENSE ALLOCATION
            Dim xExpence As Double
            xExpence = If(ccc = 1, 0.275, If(ccc = 2 Or ccc = 3, 0.075, 0.05))
            ' MORTALITY RATE FOR THE ATTAINED AGE
            Dim xMortRate As Double
            xMortRate = 0
            Dim cmd As New OleDbCommand("select Mrate from mortrates805806 where age=" + CStr(xEntryAge + ccc - 1), cn)
            Dim rdr As OleDbDataReader = cmd.ExecuteReader()
            rdr.Read()
            If rdr.HasRows Then xMortRate = rdr("Mrate")
            ' step 1 GMSFiBAP = (GSAiBAPa + GAPai-1) x zap x 1.14
            Dim GMSFiBAP As Double
            GMSFiBAP = (xSA + xPrevGAP) * xMortRate / 1000 * 1.14
            '
            ' Step 2 GLPFiBAP = GPiBAPa - GEiBAP - GMSFiBAP
            Dim GLPFiBAP As Double
            GLPFiBAP = xAnnualPrem - xAnnualPrem * xExpence - GMSFiBAP
            ' Step 3 GAPai = (GLPFiBAP + GAPai-1) x (it + 1.06)
            Dim xint As Double
            xint = ixi + 1.06
            xGAP = Math.Round((GLPFiBAP + xPrevGAP) * xint)
            xPrevGAP = xGAP
            rdr.Close()
            cmd.Dispose()
        Loop
        Dim xMV As Double
        xMV = xGAP
        ' Parameters are bound by position, so xDA lands in NewSurrenderValue, SViBAP in
        ' NewLoanValue and xMV in NewMaturityValue.
        DoUpdatePolmasWithvalues(xpol, 0, 0, xDA, SViBAP, xMV)
        ShowData(xpol)
        Finally
        cn.Close()
        cn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Handles only the single-premium mode "S". Anything else shows a message and writes nothing.
    ''' </summary>
    Private Sub docalculations808(ByVal xpol As String, ByVal xModalprm As Double, ByVal xPolTerm As Integer, ByVal xPPT As Integer, ByVal xmode As String, ByVal xdoc As String)


        '==========================================================================
        ' Feature           : CALCULATIOS FOR Jeevan Vridhi  
        ' Page Ref          : PS 1 TO PS 43 of 889P
        ' Note              : THERE WILL BE NO SURRENDER OR LOAN IN THIS POLICY
        '==========================================================================
        Dim xPrem As Double
        xPrem = 0
        Dim xEntryAge As Integer
        xEntryAge = EntryAge805
        Dim xSinglePrem, xAPrem, xDA, xEPrem, xTermBenefit As Double
        Dim xLoyalty As Double
        xLoyalty = Val(InputBox("Please enter projected Loyalty Addition of Jeevan Vridhi in the range  of 1 to 3."))
        ' As in docalculations805, only the exact entries 1, 2 or 3 are accepted. The value is
        ' then used as a percentage.
        If xLoyalty <> 1 And xLoyalty <> 2 And xLoyalty <> 3 Then
            MsgBox("Loyalty Addition is high:" + xpol + ".", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
        xLoyalty = xLoyalty / 100
        xSinglePrem = xModalprm

        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim rdr As OleDbDataReader
        Dim strSql As String

        If xmode = "S" Then
            cn = New OleDbConnection(u.strConnXLDB)
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Open()
            ' Rate keyed on entry age. If no row matches, xPrem stays 0 and the risk part below
            ' adds nothing.
            strSql = "select gmrate from gmrate808 where age=" + CStr(xEntryAge)
            cmd = New OleDbCommand(strSql, cn)
            rdr = cmd.ExecuteReader()
            rdr.Read()
            If rdr.HasRows Then xPrem = rdr("gMrate")
            cmd.Dispose()
            cmd = Nothing
            cn.Close()
            cn.Dispose()
            cn = Nothing
            xTermBenefit = xPrem * xSinglePrem / 1000
            ' The single premium grows at the loyalty rate for ten years. At 2%, 50000 × 1.02^10 ≈
            ' 60950.
            xEPrem = xSinglePrem * (1 + xLoyalty) ^ (10 - 0)
            xTermBenefit = Math.Round(xTermBenefit + xEPrem)
            ' With a rate of 1200 and a premium of 50000, the benefit is 60000 + 60950 = 120950.
            ' That gives xAPrem = 108855 and xDA = 76198.5.
            xAPrem = xTermBenefit * 0.9
            xDA = xAPrem * 0.7
            ' Saved as NewSurrenderValue = xAPrem, NewLoanValue = xDA and NewMaturityValue =
            ' xTermBenefit; the bonus and factor columns become 0.
            DoUpdatePolmasWithvalues(xpol, 0, 0, xAPrem, xDA, xTermBenefit)
            ShowData(xpol)
        Else
            MsgBox("Incorrect mode in Jeevan Vridhi:  Policy No." + xpol + ".", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Uses the same ten-year loyalty growth as docalculations808, but adds the sum assured (xsa)
    ''' instead of a table-based amount.
    ''' </summary>
    Private Sub docalculations809(ByVal xpol As String, ByVal xModalprm As Double, ByVal xPolTerm As Integer, ByVal xPPT As Integer, ByVal xmode As String, ByVal xdoc As String, ByVal xsa As Double)


        '==========================================================================
        ' Feature           : CALCULATIOS FOR JEEVAN VAIBHAV  
        ' Page Ref          : PS 1 TO PS 23 of 889P
        ' Note              : THERE WILL BE NO SURRENDER OR LOAN IN THIS POLICY
        '==========================================================================
        Dim xPrem As Double
        xPrem = 0
        Dim xEntryAge As Integer
        xEntryAge = EntryAge805
        Dim xSinglePrem, xAPrem, xDA, xEPrem, xTermBenefit As Double
        Dim xLoyalty As Double
        xLoyalty = Val(InputBox("Please enter projected Loyalty Addition of Jeevan Vaibhav in the range  of 1 to 3."))
        If xLoyalty <> 1 And xLoyalty <> 2 And xLoyalty <> 3 Then
            MsgBox("Loyalty Addition is high:" + xpol + ".", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
        xLoyalty = xLoyalty / 100
        xSinglePrem = xModalprm

        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim rdr As OleDbDataReader
        Dim strSql As String

        If xmode = "S" Then
            cn = New OleDbConnection(u.strConnXLDB)
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Open()
            strSql = "select rate from tprates809 where age=" + CStr(xEntryAge)
            cmd = New OleDbCommand(strSql, cn)
            rdr = cmd.ExecuteReader()
            rdr.Read()
            If rdr.HasRows Then xPrem = rdr("rate")
            cmd.Dispose()
            cmd = Nothing
            cn.Close()
            cn.Dispose()
            cn = Nothing
            xTermBenefit = xsa
            xEPrem = xSinglePrem * (1 + xLoyalty) ^ (10 - 0)
            xTermBenefit = Math.Round(xTermBenefit + xEPrem)
            ' Here the 90% is taken from the single premium itself, not from the term benefit as
            ' in docalculations808.
            xAPrem = xSinglePrem * 0.9
            xDA = xAPrem * 0.7
            DoUpdatePolmasWithvalues(xpol, 0, 0, xAPrem, xDA, xTermBenefit)
            ShowData(xpol)
        Else
            MsgBox("Incorrect mode in Jeevan Vridhi:  Policy No." + xpol + ".", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Computes vested bonus, paid-up amount, surrender and loan values, and a projected maturity
    ''' value. The trailing loops then decide which of these are written.
    ''' </summary>
    Private Sub docalculations88(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim paidupValue As Double = 0
        Dim PaidupPrem, termcorrect, ValuesChanged, LapsedPrem, termwrong As Boolean
        Dim bonusamount As Double
        LapsedPrem = False
        PaidupPrem = False
        termcorrect = False
        ValuesChanged = False
        termwrong = False
        bonusamount = 0
        Dim i, k, l As Integer
        '    AorJ: for entry age calculation
        '****************************************************************************************************** 
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        ' VALUES ARE CALCULATED ONLY FOR THESE STATUS CODES
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            bonusamount = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            '**********************************************
            ' Plan code is from 801 to 869  or  just 01 to 69
            '**********************************************
            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)
            '************************************************
            ' calculation of bonus   01/04/2012
            ' VB =  BONUS amt UPTO CURRENT ANIV FY INCLUDING CURRENT ANIV FY
            '************************************************
            CalBonusFromTable03(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)  ' VesteBonus will be the output from here 
            ' VestedBonus may be zeroed further down, so the copy keeps the bonus for the maturity
            ' projection.
            VBsavedForMaturity = VestedBonus   ' saved for maturity 
            '----------------------------------------------------------
            l = 0
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            ' l is the number of months per installment. It is used to check that FUP falls on a
            ' due date and to count installments.
            If xMode = "Y" Then
                l = 12
            ElseIf xMode = "H" Then
                l = 6
            ElseIf xMode = "Q" Then
                l = 3
            ElseIf xMode = "M" Then
                l = 1
            End If
            ' True when the months from DOC to FUP are not a whole number of installments. For
            ' quarterly mode, a gap of 10 months is not.
            termwrong = Not ((FUPmm - DOCmm) Mod l = 0)
            If Not termwrong Then

                If (FUPmm - DOCmm) >= 36 Then
                    ' Installments paid over installments due, applied to the sum assured. With 60
                    ' months paid, yearly mode, a PPT of 20 and a sum assured of 100000, that is
                    ' 100000 × 5 / 20 = 25000.
                    bonusamount = CInt(((FUPmm - DOCmm) / l * xSA) / ((xPPT * 12) / l))
                    bonusamount = bonusamount + VestedBonus
                    '--------------------------------------------------------------------------
                    ' calculation of sv 
                    i = 0
                    ' txttoday is read as DD/MM/YYYY. The duration runs from DOC to this date, not
                    ' to FUP.
                    i = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12   ' recent fup given in input by the user
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    DURATIONmm = i - DOCmm
                    ' The month does not count if today's day of the month is earlier than the DOC
                    ' day.
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12
                    ' 0 to 3 extra months count as nothing, 4 to 8 add half a year, and 9 to 11
                    ' add a full year. So 40 months becomes 3.5.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If

                    ' When the duration has reached the term, surrender and loan values are left
                    ' as they were and the loops clear the figures.
                    termcorrect = ((DurationInYrs >= xPolTerm))

                    If termcorrect = False Then
                        If DurationInYrs >= 3 Then
                            ' FindSVrate is expected to set SVrate, which is read on the next line
                            ' as a percentage.
                            FindSVrate(xPolTerm, DurationInYrs)
                            SV = bonusamount * SVrate / 100
                            LV = SV * 0.9
                            ' Loan value is 90% of the surrender value, rounded down to a multiple
                            ' of 250. A surrender value of 10500 gives 9450, which becomes 9250.
                            LV = LV - LV Mod 250          ' Truncating the value at 250
                        Else
                            bonusamount = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else
                    bonusamount = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If
                If termcorrect = False Then

                    ' k becomes the number of whole years from DOC to FUP. l is then reused to
                    ' hold the years left in the term.
                    k = FUPmm - DOCmm
                    k = k - k Mod 12
                    k = k / 12
                    l = (xPolTerm - k)

                    '******************************************************************************************
                    '    PAID UP VALUE CALCULATION
                    '*******************************************************************************************
                    paidupValue = 0
                    Dim today1 As Date = Today
                    ' Today's year times 12, so the test below is true when FUP is before month 6
                    ' of the previous year in this month count.
                    Dim yearnow As Integer = today1.Year * 12
                    ' With three or more years paid, an old FUP counts as paid-up; with fewer, it
                    ' counts as lapsed.
                    If k >= 3 Then
                        PaidupPrem = (FUPmm < yearnow - 6)
                    Else
                        LapsedPrem = (FUPmm < yearnow - 6)
                    End If
                    ' A projected maturity value is computed only when the policy is neither
                    ' lapsed nor paid-up.
                    If LapsedPrem = False Then
                        If PaidupPrem = False Then
                            FindCurrentBonusRate(88, xPolTerm, xPPT)
                            Dim bnsnow As Double
                            ' Bonus per thousand of the sum assured, at the current rate, for each
                            ' year left in the term.
                            bnsnow = ((xSA * BonuscurrentRate) * l) / 1000
                            ' HERE 88 INDICATES THAT IT IS JEEVAN VRIDHI
                            FindFAB(xSA, xPolTerm)
                            Dim tmpp88 As Double
                            tmpp88 = ((xSA * FABrate) / 1000)
                            ' FABrate comes from FindFAB and is applied per thousand of the sum
                            ' assured.
                            paidupValue = xSA + tmpp88 + VBsavedForMaturity + bnsnow
                        End If
                    End If
                End If
            End If
        End If

        ' Each pass through these loops ends at the single Exit Sub below, so at most one write
        ' happens. Lapsed sets paidupValue to 0, and paid-up sets it to bonusamount. When the term
        ' is complete, the figures are cleared before the write.
        Do
            If Not LapsedPrem Then
                Do
                    If Not PaidupPrem Then
                        Do
                            If Not termcorrect Then
                                ' Skips the write when FUP is off the installment cycle and
                                ' nothing was cleared. In that case focus moves to the DOC box
                                ' instead.
                                If ValuesChanged OrElse Not termwrong Then
                                    ValuesChanged = False
                                    DoUpdatePolmasWithvalues(xPol, VestedBonus, bonusamount, SV, LV, paidupValue)
                                    ShowData(xPol)
                                End If
                                Do
                                    ' Exits the first time if termwrong is False. Otherwise it
                                    ' clears the flag, focuses DOC, and exits on the next pass.
                                    If Not termwrong Then Exit Sub
                                    termwrong = False
                                    txtDOC.Focus()
                                Loop
                            End If
                            ' Reached only when the term is complete. The flag is cleared so that
                            ' the next pass writes the zeroed figures.
                            termcorrect = False
                            txtPolTerm.Focus()
                            bonusamount = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                            MV = 0
                            ValuesChanged = True
                        Loop While ValuesChanged
                    End If
                    ' For a paid-up policy, the proportional amount from bonusamount replaces the
                    ' projected maturity value.
                    PaidupPrem = False
                    paidupValue = bonusamount
                    ValuesChanged = True
                Loop While ValuesChanged
            End If
            LapsedPrem = False
            paidupValue = 0
            ValuesChanged = True
        Loop While ValuesChanged

    End Sub
    ''' <summary>
    ''' OleDb fills the ? markers in the order the parameters are added, not by name. So sv goes to
    ''' NewSurrenderValue, paidupvalue to NewSurrenderFactor, lv to NewLoanValue and MV to
    ''' NewMaturityValue.
    ''' </summary>
    Private Sub DoUpdatePolmasWithvalues(ByVal xpol, ByVal vestedbonus, ByVal paidupvalue, ByVal sv, ByVal lv, ByVal MV)
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim strSql As String = ""
        strSql = "Update NewPolicyMaster set NewVastedbonus = ?, NewSurrenderValue = ?, NewSurrenderFactor = ?, NewLoanValue = ?, NewMaturityValue = ?"
        strSql = strSql + " where PolicyNumber = ?"
        cn = New OleDbConnection(u.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand(strSql, cn)
        ' Changing the order of these calls changes which column each value is written to.
        cmd.Parameters.AddWithValue("@vestedbonus", vestedbonus)
        cmd.Parameters.AddWithValue("@sv", sv)
        cmd.Parameters.AddWithValue("@paidupvalue", paidupvalue)
        cmd.Parameters.AddWithValue("@lv", lv)
        cmd.Parameters.AddWithValue("@mv", MV)
        cmd.Parameters.AddWithValue("@xpol", CStr(xpol))
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
End Class
