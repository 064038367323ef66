' Works out a policy's vested bonus, paid-up value, surrender value, loan value and maturity value
' and shows them in the form's text boxes. Inputs are the commencement date (DOC, read as
' dd/mm/yyyy), the first unpaid premium (FUP, read as mm/yyyy), sum assured, term, premium-paying
' term and premium mode. The methods share state through form-level fields such as AorJ,
' vestedbonus, VBonDOC, VBonFUP, SV, LV and MV: docalculations88 sets AorJ before the bonus lookup
' and reads vestedbonus after it. CalBonusFromTable01 fills vestedbonus from per-thousand amounts
' in bonusrates01. DoUpdatePolmasWithvalues writes a set of values back to PolicyMaster.
Imports System.Data.OleDb

Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Results go to shared fields and text boxes rather than a return value. Each exceptional case
    ''' (wrong DOC/FUP spacing, maturity, or the FUP-age flags) is settled by jumping back to
    ''' Line500 until the display branch is reached.
    ''' </summary>
    Private Sub docalculations88(ByVal xPol As Object, ByVal xPlanCode As Object, ByVal xPolTerm As Object, _
                                ByVal xPPT As Object, ByVal xSA As Object, _
                                ByVal xMode As Object, ByVal xDOC As Object, ByVal xFUP As Object)

        Dim NoFAB As Boolean = False
        Dim isFUP88 As Boolean = False
        Dim isMAT As Boolean = False
        Dim recalculating As Boolean = False
        Dim error1 As Boolean = False
        Dim pv As Double = 0
        Dim dummy As Double

        Dim intYrprem As Integer
        Dim intYrMonth As Integer
        Dim intValMonth As Integer
        Dim DiffMonth As Double
        Dim Rema As Double
        Dim xyear As Integer
        Dim xpolyear As Double
        Dim xmonth As Integer
        Dim yrsem As Integer
        Dim intTodayMonth As Integer


        Dim ivb, tempfab As Double

        ' The month of DOC picks the commmonth key for the bonus-table lookup. April or later
        ' gives "A", January to March gives "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"


        If CmbStatusCode.Text <> "Others" Then

            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

            CalBonusFromTable03(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            ' This is kept apart from vestedbonus because the under-36-months branch zeroes
            ' vestedbonus, while the maturity value below still adds this saved amount.
            VBsavedForMaturity = vestedbonus

            yrsem = 0
            ' Both dates become absolute month counts (month + year*12), so their difference is
            ' the number of months of premium paid. For example, DOC month 04 and FUP month 04
            ' three years later differ by 36.
            intYrprem = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            intYrMonth = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            ' yrsem is the number of months per instalment for the premium mode.
            If Mid(xMode, 1, 1) = "Y" Then
                yrsem = 12
            Else
                If Mid(xMode, 1, 1) = "H" Then
                    yrsem = 6
                Else
                    If Mid(xMode, 1, 1) = "Q" Then
                        yrsem = 3
                    Else
                        If Mid(xMode, 1, 1) = "M" Then
                            yrsem = 1
                        Else
                            If Mid(xMode, 1, 1) = "S" Then
                                yrsem = 1
                            End If
                        End If
                    End If
                End If
            End If
            ' If the paid span is not a whole number of instalments, the dates are flagged as
            ' inconsistent. For example, 37 months on quarterly mode gives 37 Mod 3 = 1, so error1
            ' is set.
            If ((intYrprem - intYrMonth) Mod yrsem) <> 0 Then error1 = True Else error1 = False

            If error1 = False Then

                ' A paid-up value is only computed once at least three full years (36 months) of
                ' premium are paid; otherwise all values are zeroed.
                If intYrprem - intYrMonth >= 36 Then
                    ' Instalments paid over instalments due, scaled by SA. For example, 36 months
                    ' quarterly with SA 100000 and PPT 20 gives (12*100000)/80 = 15000.
                    pv = CInt((((intYrprem - intYrMonth) / yrsem) * xSA) / (xPPT * 12 / yrsem))
                    pv = pv + vestedbonus

                    intValMonth = 0

                    intValMonth = Val(Mid(TodayDate.Text, 4, 2)) + Val(Mid(TodayDate.Text, 7, 4)) * 12

                    docMM = CInt(Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)

                    DiffMonth = intValMonth - docMM

                    ' If today's day of month is before DOC's day, the current month is not yet
                    ' complete, so one month is removed from the elapsed count.
                    If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DiffMonth = DiffMonth - 1
                    End If

                    Rema = DiffMonth Mod 12

                    ' Elapsed policy duration is rounded to half years. 53 months gives 4 years
                    ' with remainder 5, so 4.5; a remainder of 9 or more adds a whole year, so 57
                    ' months gives 5.
                    xpolyear = (DiffMonth - (DiffMonth Mod 12)) / 12

                    If Rema > 3 And Rema < 9 Then
                        xpolyear = xpolyear + 0.5
                    ElseIf Rema > 8 Then
                        xpolyear = xpolyear + 1
                    End If

                    ' Once the rounded duration reaches the term, the policy is treated as matured
                    ' and no surrender or loan value is computed.
                    isMAT = CBool(xpolyear >= xPolTerm)


                    If isMAT = False Then
                        FindSVrate(xPolTerm, xpolyear)
                        SV = pv * svRATE / 100
                        LV = SV * 0.9
                        ' The loan value is 90% of SV, rounded down to a multiple of 250. For
                        ' example, SV 10100 gives 9090, then 9090 - 90 = 9000.
                        LV = LV - (LV Mod 250)
                    End If
                Else
                    pv = 0
                    vestedbonus = 0
                    SV = 0
                    LV = 0
                End If

                If isMAT = False Then

                    xyear = intYrprem - intYrMonth
                    ' Only whole years of premium paid count here: 40 months gives 36, then 3
                    ' years.
                    xyear = xyear - (xyear Mod 12)
                    xyear = xyear / 12

                    ' Despite its name, xmonth is the number of term years still to run after the
                    ' full years paid.
                    xmonth = xPolTerm - xyear
                    dummy = 0

                    ' The threshold is the current year times 12, minus 6, with no month added. An
                    ' FUP month count below it sets isFUP88 (three or more years paid) or NoFAB
                    ' (fewer).
                    intTodayMonth = Today.Year * 12

                    If xyear >= 3 Then
                        isFUP88 = (intYrprem < intTodayMonth - 6)
                    Else
                        NoFAB = (intYrprem < intTodayMonth - 6)
                    End If

                    If NoFAB = False Then
                        If isFUP88 = False Then
                            FindCurrentBonusRate(88, xPolTerm, xPPT)

                            ' Bonus for the remaining years at the current per-thousand rate; for
                            ' example, SA 100000, rate 40 and 10 years remaining give 40000.
                            tempfab = xSA * BonuscurrentRate * xmonth / 1000

                            FindFAB(xSA, xPolTerm)
                            ivb = xSA * FABrate / 1000
                            ' Maturity value is SA plus the FAB amount, the bonus saved from the
                            ' lookup, and the projected remaining-years bonus.
                            MV = xSA + ivb + VBsavedForMaturity + tempfab
                        End If
                    End If
                End If
            End If

        Else
            vestedbonus = 0
            pv = 0
            SV = 0
            LV = 0
            MV = 0

        End If

' Each jump back here clears the flag that caused it, so the next pass falls through to the
' display or error branch.
Line500:

        If NoFAB = False Then
            If isFUP88 = False Then
                If isMAT = False Then
                    ' recalculating lets a pass that came from a cleared flag still show the
                    ' values.
                    If error1 = False Or recalculating = True Then
                        recalculating = False
                        txtVB.Text = vestedbonus
                        txtPV.Text = pv
                        txtSV.Text = SV
                        txtLV.Text = LV
                        txtMatValue.Text = MV
                    End If
Line555:
                    ' The jump to Line555 runs only once, because error1 is cleared first; the
                    ' second pass exits.
                    If error1 = True Then
                        error1 = False
                        MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, strCompany)
                        GoTo Line555
                    End If
                    Exit Sub
                Else
                    ' For maturity, all values are zeroed and shown as zero after the message.
                    isMAT = False
                    MsgBox("It is the case of Maturity." & xPol, MsgBoxStyle.Information, strCompany)
                    pv = 0
                    vestedbonus = 0
                    SV = 0
                    LV = 0
                    MV = 0
                    recalculating = True
                    GoTo Line500
                End If
            Else
                ' For both FUP flags, the values are shown as they already stand in the fields,
                ' after one more pass.
                isFUP88 = False
                dummy = pv
                recalculating = True
                GoTo Line500
            End If
        Else
            NoFAB = False
            dummy = 0
            recalculating = True
            GoTo Line500
        End If

    End Sub

    ''' <summary>
    ''' OleDb matches "?" placeholders by position, not name, so the order of the AddWithValue calls
    ''' decides which column each value lands in.
    ''' </summary>
    Private Sub DoUpdatePolmasWithvalues(ByVal xpol As Object, _
                                         ByVal vestedbonus As Object, ByVal paidupvalue As Object, _
                                         ByVal sv As Object, ByVal lv As Object, ByVal MV As Object)

        Dim cmdOleDb As OleDbCommand
        Dim xSQLString As String
        Dim cnOLEDB As OleDbConnection

        xSQLString = ""

        xSQLString = "Update PolicyMaster set PMvastedbonus = ?, PMsurrenderValue = ?" _
                    & ", PMSurrenderFactor= ?, PMLoanValue= ?, PMmaturityvalue= ?"

        xSQLString = xSQLString & " where pmPolicyNumber= ?"

        cnOLEDB = New OleDbConnection(strConnAgent)
        Try
        If cnOLEDB.State = ConnectionState.Closed Then cnOLEDB.Open()
        cmdOleDb = New OleDbCommand(xSQLString, cnOLEDB)
        ' The order here puts sv into PMsurrenderValue and paidupvalue into PMSurrenderFactor. Val
        ' turns non-numeric text into 0.
        cmdOleDb.Parameters.AddWithValue("?", Val(vestedbonus))
        cmdOleDb.Parameters.AddWithValue("?", Val(sv))
        cmdOleDb.Parameters.AddWithValue("?", Val(paidupvalue))
        cmdOleDb.Parameters.AddWithValue("?", Val(lv))
        cmdOleDb.Parameters.AddWithValue("?", Val(MV))
        cmdOleDb.Parameters.AddWithValue("?", Convert.ToString(xpol))
        cmdOleDb.ExecuteNonQuery()
        cmdOleDb.Dispose()
        cmdOleDb = Nothing
        Finally
            ' The connection is closed even if opening or executing the update throws.
            cnOLEDB.Close()
            cnOLEDB.Dispose()
        End Try
        cnOLEDB = Nothing

    End Sub

    ''' <summary>
    ''' Looks up the per-thousand bonus amount for the DOC year and, when applicable, the FUP year.
    ''' It stores their difference, scaled by SA, in vestedbonus.
    ''' </summary>
    Private Sub CalBonusFromTable01(ByVal xsa As Object, ByVal xpolterm As Object, ByVal xDOC As Object, _
                                    ByVal xfup As Object, ByVal AorJ As Object, ByVal xppt As Object)
        Dim cnOLEDB As New OleDbConnection(strConnXLDB)
        Dim cmdOleDb As OleDbCommand
        Dim rdOLEDBdr As OleDbDataReader
        Dim strSQL As String


        strSQL = ""
        strSQL = "select BonusAmount from bonusrates01 where "
        ' The year is concatenated as a number from Val. The month key and the SA band are bound
        ' positionally in the order AorJ, SA, SA.
        strSQL = strSQL & "( Commyear=" & Val(Mid(xDOC, 7, 4)) & ") and ("
        strSQL = strSQL & " commmonth =" & "?" & ") and ("
        strSQL = strSQL & " SAfrom <=" & "?" & " and " & " SAto >=" & "?" & ")"

        Try
        If cnOLEDB.State = ConnectionState.Closed Then cnOLEDB.Open()
        cmdOleDb = New OleDbCommand(strSQL, cnOLEDB)
        cmdOleDb.Parameters.AddWithValue("?", Convert.ToString(AorJ))
        cmdOleDb.Parameters.AddWithValue("?", Val(xsa))
        cmdOleDb.Parameters.AddWithValue("?", Val(xsa))
        rdOLEDBdr = cmdOleDb.ExecuteReader
        ' Read moves to the first matching row; if several rows match, only the first is used.
        rdOLEDBdr.Read()


        ' With no matching row, VBonDOC is 0.
        VBonDOC = 0
        If Not rdOLEDBdr.HasRows Then
            MsgBox("No Vested Bonus in Table WL " & "Year =" & Mid(xDOC, 7, 4) & _
                    "Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text, MsgBoxStyle.Information, strCompany)
        Else
            VBonDOC = rdOLEDBdr.Item("bonusAmount")
        End If
        cnOLEDB.Close()

        'Second Query
        VBonFUP = 0
        ' The FUP-year amount is fetched only when the FUP year is before the cutoff year.
        ' Otherwise VBonFUP stays 0 and the full DOC-year amount counts.
        If Val(Mid(xfup, 4, 4)) < 2012 Then

            strSQL = "select BonusAmount from  bonusrates01 where "
            strSQL = strSQL & "( Commyear=" & Val(Mid(xfup, 4, 4)) & ") and ("
            strSQL = strSQL & " commmonth =" & "?" & ") and ("
            strSQL = strSQL & " SAfrom <=" & "?" & " and " & " SAto >=" & "?" & ")"


            If cnOLEDB.State = ConnectionState.Closed Then cnOLEDB.Open()
            cmdOleDb = New OleDbCommand(strSQL, cnOLEDB)
            cmdOleDb.Parameters.AddWithValue("?", Convert.ToString(AorJ))
            cmdOleDb.Parameters.AddWithValue("?", Val(xsa))
            cmdOleDb.Parameters.AddWithValue("?", Val(xsa))
            rdOLEDBdr = cmdOleDb.ExecuteReader
            rdOLEDBdr.Read()


            ' A row with an empty amount is treated the same as no row: a message is shown and
            ' VBonFUP stays 0.
            If Not rdOLEDBdr.HasRows OrElse rdOLEDBdr.Item("BONUSaMOUNT").ToString = "" Then
                MsgBox("No Vested Bonus in Table WL " & "Year =" & Mid(xfup, 4, 4) & _
                        "Plan:" & cmbPlanCode.Text & "-" & cmbPolTerm.Text & "-" & cmbPPT.Text, MsgBoxStyle.Information, strCompany)
            Else
                VBonFUP = rdOLEDBdr.Item("bonusamount")

            End If
            cnOLEDB.Close()
        End If

        Finally
            ' The reader and connection are closed even if a query throws.
            If rdOLEDBdr IsNot Nothing Then rdOLEDBdr.Close()
            cnOLEDB.Close()
            cnOLEDB.Dispose()
        End Try
        cnOLEDB = Nothing

        ' For example, VBonDOC 500, VBonFUP 120 and SA 100000 give (380 * 100000) / 1000 = 38000.
        vestedbonus = ((VBonDOC - VBonFUP) * xsa / 1000).ToString


    End Sub

End Class
