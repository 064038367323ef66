' Builds one money-back revival record for the policy on the selected grid row. It loads the
' policy from NewPolicyMaster into the form's text boxes, picks an interest rate from the
' commencement date and a month step from the payment mode, and, when a premium is due, calls
' calLateFee and derives validity dates from the boxes it leaves filled. It then loads the
' customer from NewCustomarMaster, inserts a 50-column row into MoneyBackRevivalTable and copies
' the first net amount back into the grid. The row comes from rowNumber, and fields not declared
' in the method (intRate, modevalue, mode, dd2, mm2, yyyy2) are reset at the start and set during
' the run. Monthly policies run on a second pass reached through the nextstep and top labels, and
' single-premium policies stop after a message.
Imports System.Data.OleDb

Partial Public Class ShowMoneyBackRevivals
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Quarterly, half-yearly and yearly modes go through the calculation once. For Monthly, the
    ''' first pass skips the calculation block, and the nextstep branch sets monthly values and
    ''' jumps back to top.
    ''' </summary>
    Private Sub btnBuildMBRMaster()
        Dim doloop As Boolean = False
        Dim doloop1 As Boolean = False
        Dim doloop2 As Boolean = False

        Dim donext As Boolean = False
        frmBlank(Me)

        ' Clears class-level state used by the calculation, so a previous row's rate, mode and
        ' dates do not carry into this one.
        intRate = 0
        round2 = Nothing
        dd2 = 0
        mm2 = 0
        yyyy2 = 0
        modevalue = 0
        mode = 0

        ' Today's date is held as text in these three boxes and parsed back to integers later.
        ' Date.Today reads the local clock.
        txtDDtoday.Text = CType(Date.Today.Day(), String)
        txtMMtoday.Text = CType(Date.Today.Month(), String)
        txtYYYYtoday.Text = CType(Date.Today.Year(), String)

        ' Padding turns day 5 into "05", the two-digit form copied into txtDD1 and the other date
        ' boxes below.
        If Val(txtDDtoday.Text) < 10 Then
            txtDDtoday.Text = "0" & txtDDtoday.Text
        End If

        If Val(txtMMtoday.Text) < 10 Then
            txtMMtoday.Text = "0" & txtMMtoday.Text
        End If

        'First Query To generate Policy Information.
        Dim myConnection As New OleDb.OleDbConnection(m.strConnAgent)
        Dim strQuery As String = ""
        Dim myReader As OleDbDataReader
        Dim myCommand As OleDbCommand

        strQuery = ""
        strQuery = "select * " _
                  & "from NewPolicyMaster where PolicyNumber= ?"

        ' Opens only when closed, and the same connection object is reused for the later queries.
        If myConnection.State = ConnectionState.Closed Then
            myConnection.Open()
        End If

        myCommand = New OleDbCommand(strQuery, myConnection)
        ' The policy number comes from grid column 1 of the row at rowNumber.
        myCommand.Parameters.AddWithValue("?", Convert.ToString(DGV.Item(1, rowNumber).Value))
        myReader = myCommand.ExecuteReader()

        ' The result of Read is not checked, so the reads below need the policy to exist in
        ' NewPolicyMaster.
        myReader.Read()

        ' The customer code comes from grid column 4, not from the policy row.
        CustomerCode = CType(DGV.Item(4, rowNumber).Value, String)

        txtPolicyNo.Text = CType(myReader.Item("PolicyNumber"), String)
        ' DOC and FUP are cut from their text form by position: day at 1-2, month at 4-5 and year
        ' at 7-10. So "05/07/1985" gives 05, 07 and 1985.
        txtDOCdd.Text = Mid(myReader.Item("DOC").ToString, 1, 2)
        txtDOCmm.Text = Mid(myReader.Item("DOC").ToString, 4, 2)
        txtDOCyyyy.Text = Mid(myReader.Item("DOC").ToString, 7, 4)

        txtName.Text = CType(myReader.Item("CusName"), String)
        txtFUPdd.Text = Mid(myReader.Item("FUP").ToString, 1, 2)
        txtFUPmm.Text = Mid(myReader.Item("FUP").ToString, 4, 2)
        txtFUPyyyy.Text = Mid(myReader.Item("FUP").ToString, 7, 4)
        txtPlanAndTerms.Text = CType(myReader("PlanCode") & "-" & myReader("Term") & "-" & myReader("PPT"), String)
        txtSA.Text = myReader.Item("SumAssured").ToString
        txtPremium.Text = CType(myReader.Item("Premium"), String)
        txtMode.Text = CType(myReader.Item("Mode"), String)

        ' Single-digit parts are padded so the yyyymmdd string built for the rate test has a fixed
        ' width.
        If Len(txtDOCdd.Text) < 2 Then
            txtDOCdd.Text = "0" & txtDOCdd.Text
        End If

        If Len(txtDOCmm.Text) < 2 Then
            txtDOCmm.Text = "0" & txtDOCmm.Text
        End If

        If Len(txtFUPdd.Text) < 2 Then
            txtFUPdd.Text = "0" & txtFUPdd.Text
        End If

        If Len(txtFUPmm.Text) < 2 Then
            txtFUPmm.Text = "0" & txtFUPmm.Text
        End If

        ' The result boxes are blanked before the calculation and stay empty when no premium is
        ' due.
        txtlatefee.Text = ""
        txtlatefee2.Text = ""
        txtPremiumCount.Text = ""
        txtPremiumCount2.Text = ""
        txtosPremiumAmount.Text = ""
        txtosPremiumAmount2.Text = ""
        txtTotalDues.Text = ""
        txtTotalDues2.Text = ""

        Dim docDD As Integer = 0
        Dim docMM As Integer = 0
        Dim docYYYY As Integer = 0
        Dim modetext As String = 0
        Dim PremiumCount As Integer = 0
        Dim r As Double = 0

        Dim FUPdd As Integer = 0
        Dim FUPmm As Integer = 0
        Dim FUPyyyy As Integer = 0
        Dim Todaydd As Integer = 0
        Dim Todaymm As Integer = 0
        Dim Todayyyyy As Integer = 0
        Dim SA As Double = 0

        ' Index 0 is January. MonthLYArray is given the same array object as MonthArray, so the
        ' February change below shows through both names.
        Dim MonthArray() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
        Dim MonthLYArray() As Integer = MonthArray

        ' Leap year is decided by the current year alone, divisible by 4: 2024 gives February 29.
        ' It is not tied to the years of the dates computed later.
        If Now.Year() Mod 4 = 0 Then
            MonthLYArray(1) = 29
        End If

        docDD = CType(txtDOCdd.Text, Integer)
        docMM = CType(txtDOCmm.Text, Integer)
        docYYYY = CType(txtDOCyyyy.Text, Integer)

        'Here we have taken a hardcoding of Dates, if We found any other interest rate We can change it.
        If (txtDOCyyyy.Text & txtDOCmm.Text & txtDOCdd.Text) < "19720915" Then
            ' DOC digits joined as yyyymmdd compare as plain strings. This orders correctly only
            ' because day and month are two digits and the year is four. For example, 14/09/1972
            ' gives "19720914", below "19720915", so the rate is 6.
            intRate = 6
        Else
            ' From 15 Sep 1972 to 31 Dec 1986 inclusive the rate is 7.5, e.g. "19861231". Anything
            ' later, such as "19870101", gets 9.5.
            If (txtDOCyyyy.Text & txtDOCmm.Text & txtDOCdd.Text) > "19720914" And (txtDOCyyyy.Text & txtDOCmm.Text & txtDOCdd.Text) <= "19861231" Then
                intRate = 7.5
            Else
                intRate = 9.5
            End If
        End If
        ' A local copy of the rate is passed to calLateFee as r.
        r = intRate

        ' modevalue is the number of months per installment. It serves as the month step in the
        ' due-to arithmetic below.
        If txtMode.Text = "Yearly" Then
            modevalue = 12 : mode = "Y"
        ElseIf txtMode.Text = "Half Yearly" Then
            modevalue = 6 : mode = "H"
        Else
            If txtMode.Text = "Quarterly" Then
                modevalue = 3 : mode = "Q"
            Else
                ' Monthly is not handled here. doloop2 defers it to the nextstep branch, which
                ' sets modevalue 1 and mode "M" before rerunning the calculation.
                doloop2 = txtMode.Text = "Monthly"
                If Not doloop2 Then
                    ' Any other mode text, including empty, is treated as single premium. donext
                    ' then makes the block at top skip the calculation.
                    MsgBox("It is a Single Premium Policy.", MsgBoxStyle.Information, m.strCompany)
                    donext = True
                End If
            End If
        End If

' On the first pass this block runs unless the mode is Monthly (doloop2 True). It runs again when
' nextstep sets doloop True. The inner test skips single-premium policies, where donext is True
' and doloop is False.
top:    If doloop Or Not doloop2 Then
            If doloop Or Not donext Then
                ' Cleared at once so that, after the monthly pass, nextstep finds doloop2 False
                ' and ends instead of looping.
                doloop = False
                modetext = txtMode.Text
                PremiumCount = modevalue
                FUPdd = CType(txtDOCdd.Text, Integer)
                FUPmm = CType(txtFUPmm.Text, Integer)
                FUPyyyy = CType(txtFUPyyyy.Text, Integer)
                Todaydd = CType(txtDDtoday.Text, Integer)
                Todaymm = CType(txtMMtoday.Text, Integer)
                Todayyyyy = CType(txtYYYYtoday.Text, Integer)
                ' SA takes the premium box through Val, so a non-numeric premium gives 0.
                SA = Val(txtPremium.Text)

                txtDD1.Text = txtDDtoday.Text
                txtMM1.Text = txtMMtoday.Text
                txtYYYY1.Text = txtYYYYtoday.Text

                ' Dates become month counts (month + year*12) so they compare as one integer. FUP
                ' 03/2023 is 24279 and today 05/2023 is 24281, so the FUP is earlier and dues
                ' exist.
                Dim FUP As Integer = FUPmm + (FUPyyyy * 12)
                Dim Today As Integer = Todaymm + (Todayyyyy * 12)

                If FUP > Today Then
                    MsgBox("No Premium Due", MsgBoxStyle.Information, m.strCompany)
                Else
                    If FUP = Today Then
                        ' Within the same month, a premium is due only once today's day reaches
                        ' the FUP day. With FUP day 15 and today 10, doloop1 is True, and nextstep
                        ' reports "No Premium Due".
                        doloop1 = Todaydd < Val(txtFUPdd.Text)
                    End If

                    If Not doloop1 Then
                        ' The code after this call reads txtPremiumCount, txtPremiumCount2, the
                        ' amount boxes and ThisdayDD2, ThisdayMM2 and ThisdayYYYY2. Those must
                        ' hold values once the call returns.
                        calLateFee(docDD, docMM, docYYYY, modetext, PremiumCount, FUPmm, FUPyyyy, Todaydd, Todaymm, Todayyyyy, r, SA)

                        ' Today's date is kept in the class fields dd2, mm2 and yyyy2.
                        dd2 = Todaydd
                        mm2 = Todaymm
                        yyyy2 = Todayyyyy

                        Dim strdd2 As String = ""
                        Dim strmm2 As String = ""
                        Dim stryyyy2 As String = ""

                        ' The first valid-up-to date is the day before the ThisdayDD2/MM2/YYYY2
                        ' date. On day 1, (month + 10) Mod 12 is the zero-based index of the
                        ' previous month: 01/03 gives index 1 (February, 28 or 29) and 01/01 gives
                        ' index 11 (31). Month 0 becomes 12 of the prior year.
                        If Val(ThisdayDD2.Text) - 1 <= 0 Then
                            strdd2 = MonthLYArray((Val(ThisdayMM2.Text) + 10) Mod 12)
                            strmm2 = (Val(ThisdayMM2.Text) - 1).ToString
                            stryyyy2 = ThisdayYYYY2.Text
                            If Val(strmm2) = 0 Then
                                strmm2 = "12"
                                stryyyy2 = (Val(ThisdayYYYY2.Text) - 1).ToString
                            End If
                        Else
                            ' Values computed here are not zero-padded: day 10 gives "9".
                            strdd2 = (Val(ThisdayDD2.Text) - 1)
                            strmm2 = ThisdayMM2.Text
                            stryyyy2 = ThisdayYYYY2.Text
                        End If

                        txtvaliduptoDD1.Text = strdd2.ToString
                        txtValidUptoMM1.Text = strmm2.ToString
                        txtValidUptoYYYY1.Text = stryyyy2.ToString

                        txtValidUptoDD2.Text = strdd2.ToString
                        ' The second valid-up-to date keeps the same day one month later, capped
                        ' at that month's last day, and month 13 wraps to 1 of the next year.
                        txtValidUptoMM2.Text = CStr(Val(strmm2.ToString) + 1)
                        txtValidUptoYYYY2.Text = stryyyy2.ToString

                        ' For example, strmm2 "12" of 2023 becomes 13 and wraps to month 1 of
                        ' 2024.
                        If Val(txtValidUptoMM2.Text) = 13 Then
                            txtValidUptoMM2.Text = 1
                            txtValidUptoYYYY2.Text = Val(stryyyy2) + 1
                        End If
                        ' For example, day 31 in month 1 moves to month 2, and Math.Min(31,
                        ' MonthLYArray(1)) gives 28, or 29 when the current year is a leap year.
                        txtValidUptoDD2.Text = Math.Min(Val(strdd2), MonthLYArray(CInt(Val(txtValidUptoMM2.Text)) - 1)).ToString()

                        ' Closed before the second command, so the customer query runs on a
                        ' freshly opened connection rather than beside the first reader. The state
                        ' check below reopens it.
                        myConnection.Close()

                        'Second query to obtain Customer Information.
                        strQuery = " select * from NewCustomarMaster where PolCode =?"

                        If myConnection.State = ConnectionState.Closed Then
                            myConnection.Open()
                        End If

                        Dim myReader1 As OleDbDataReader
                        Dim myCommand1 As OleDbCommand

                        myCommand1 = New OleDbCommand(strQuery, myConnection)
                        ' If no customer row matches, nothing is inserted and the grid cell is
                        ' left unchanged.
                        myCommand1.Parameters.AddWithValue("?", CustomerCode)
                        myReader1 = myCommand1.ExecuteReader()

                        If myReader1.Read() Then
                            Dim CusTitle, CusName, CusAdd1, CusAdd2, CusAdd3, CusPin, CusMob As String
                            CusTitle = myReader1.Item("CusTitale").ToString
                            CusName = myReader1.Item("CusName").ToString
                            CusAdd1 = myReader1.Item("CusAdd1").ToString
                            CusAdd2 = myReader1.Item("CusAdd2").ToString
                            CusAdd3 = myReader1.Item("CusAdd3").ToString
                            CusPin = myReader1.Item("CusPIN").ToString
                            CusMob = myReader1.Item("CusMob").ToString

                            Dim tempMM, tempYY As Integer
                            tempMM = 0 : tempYY = 0

                            ' Adds the months covered by the first premium count to the FUP month
                            ' count, then maps it back to a 1-12 month and a year. Count 4
                            ' quarterly with FUP 03/2023 gives 24291, then 24290/12 is year 2024
                            ' and 24290 Mod 12 + 1 is month 3.
                            tempMM = (Val(txtPremiumCount.Text) * modevalue) + Val(txtFUPmm.Text) + (Val(txtFUPyyyy.Text) * 12)
                            tempYY = Int((tempMM - 1) / 12)
                            tempMM = (tempMM - 1) Mod 12 + 1

                            Dim tempMM2, tempYY2 As Integer
                            tempMM2 = 0 : tempYY2 = 0

                            tempMM2 = (Val(txtPremiumCount2.Text) * modevalue) + Val(txtFUPmm.Text) + (Val(txtFUPyyyy.Text) * 12)
                            tempYY2 = Int(tempMM2 / 12)
                            tempMM2 = tempMM2 Mod 12

                            ' OleDb binds ? by position, so the 50 AddWithValue calls must follow
                            ' the column order exactly. Each block of parameters below lines up
                            ' with one fragment of the column list. A new column needs a name, a ?
                            ' and a parameter at the same place.
                            strQuery = _
"insert into MoneyBackRevivalTable (MBRPolicyno, MBRName, MBRdocDD, MBRdocmm, MBRdocYYYY, "

                            strQuery = strQuery & _
"MBRPlanCode, MBRPolTerm, MBRPrmterm, MBRSA, MBRMode, MBRPremium, MBRFUPDD, "

                            strQuery = strQuery & _
"MBRFUPMM, MBRFUPYYYY, MBRDueFromDD1, MBRDuefromMM1, MBRDuefromYYYY1, MBRduetoDD1,"

                            strQuery = strQuery & _
"MBRduetoMM1, MBRduetoYYYY1, MBRPrmCount1, MBROSPrmAmt1, MBROSInt1, MBRTotalDues1,"

                            strQuery = strQuery & _
"MBRSBDue1, MBRNetAmtDue1, MBRValidUpToDD1, MBRValidUptoMM1, MBRValidUptoYYYY1,"

                            strQuery = strQuery & _
"MBRDuefromDD2, MBRduefromMM2, MBRduefromYYYY2,  MBRduetoDD2, MBRduetoMM2, MBRduetoYYYY2,"

                            strQuery = strQuery & _
"MBRprmcount2, MBROSPrmAmt2, MBROSInt2, MBRTotalDues2, MBRSBDue2, MBRNetAmtDue2,"

                            strQuery = strQuery & _
"MBRValiduptoDD2, MBRvaliduptoMM2, MbrValidUptoYYYY2, MBRNameTitle, MBRFullName,"

                            strQuery = strQuery & _
"MBRAdd01, MBRAdd02, MBRCity, MBRPincode) values ("

                            strQuery = strQuery & _
"?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, "

                            strQuery = strQuery & _
"?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

                            myCommand = New OleDbCommand(strQuery, myConnection)

                            myCommand.Parameters.AddWithValue("?", txtPolicyNo.Text)
                            myCommand.Parameters.AddWithValue("?", txtName.Text)
                            myCommand.Parameters.AddWithValue("?", txtDOCdd.Text)
                            myCommand.Parameters.AddWithValue("?", txtDOCmm.Text)
                            myCommand.Parameters.AddWithValue("?", txtDOCyyyy.Text)

                            ' Splits the "plan-term-ppt" text by fixed positions, assuming a
                            ' 3-character plan and a 2-character term and PPT. "814-20-20" gives
                            ' 814, 20 and 20.
                            myCommand.Parameters.AddWithValue("?", Mid(txtPlanAndTerms.Text, 1, 3))
                            myCommand.Parameters.AddWithValue("?", Mid(txtPlanAndTerms.Text, 5, 2))
                            myCommand.Parameters.AddWithValue("?", Mid(txtPlanAndTerms.Text, 8, 2))
                            myCommand.Parameters.AddWithValue("?", txtSA.Text)
                            ' Takes the first letter of the mode text: Y, H, Q or M.
                            myCommand.Parameters.AddWithValue("?", Mid(txtMode.Text, 1, 1))
                            myCommand.Parameters.AddWithValue("?", txtPremium.Text)
                            myCommand.Parameters.AddWithValue("?", txtFUPdd.Text)

                            myCommand.Parameters.AddWithValue("?", txtFUPmm.Text)
                            myCommand.Parameters.AddWithValue("?", txtFUPyyyy.Text)
                            ' The first due-from date is the DOC day with the FUP month and year.
                            ' The first due-to day is the DOC day again.
                            myCommand.Parameters.AddWithValue("?", txtDOCdd.Text)
                            myCommand.Parameters.AddWithValue("?", txtFUPmm.Text)
                            myCommand.Parameters.AddWithValue("?", txtFUPyyyy.Text)
                            myCommand.Parameters.AddWithValue("?", txtDOCdd.Text)

                            ' The first due-to month and year come from tempMM and tempYY.
                            myCommand.Parameters.AddWithValue("?", tempMM.ToString)
                            myCommand.Parameters.AddWithValue("?", tempYY.ToString)
                            myCommand.Parameters.AddWithValue("?", txtPremiumCount.Text)
                            myCommand.Parameters.AddWithValue("?", txtosPremiumAmount.Text)
                            myCommand.Parameters.AddWithValue("?", txtlatefee.Text)
                            myCommand.Parameters.AddWithValue("?", txtTotalDues.Text)

                            myCommand.Parameters.AddWithValue("?", txtSB1.Text)
                            myCommand.Parameters.AddWithValue("?", txtNet1.Text)
                            myCommand.Parameters.AddWithValue("?", txtvaliduptoDD1.Text)
                            myCommand.Parameters.AddWithValue("?", txtValidUptoMM1.Text)
                            myCommand.Parameters.AddWithValue("?", txtValidUptoYYYY1.Text)

                            ' The second due-from date repeats the first, and its due-to date is
                            ' the ThisdayDD2/MM2/YYYY2 date.
                            myCommand.Parameters.AddWithValue("?", txtDOCdd.Text)
                            myCommand.Parameters.AddWithValue("?", txtFUPmm.Text)
                            myCommand.Parameters.AddWithValue("?", txtFUPyyyy.Text)
                            myCommand.Parameters.AddWithValue("?", ThisdayDD2.Text)
                            myCommand.Parameters.AddWithValue("?", ThisdayMM2.Text)
                            myCommand.Parameters.AddWithValue("?", ThisdayYYYY2.Text)

                            myCommand.Parameters.AddWithValue("?", txtPremiumCount2.Text)
                            myCommand.Parameters.AddWithValue("?", txtosPremiumAmount2.Text)
                            myCommand.Parameters.AddWithValue("?", txtlatefee2.Text)
                            myCommand.Parameters.AddWithValue("?", txtTotalDues2.Text)
                            myCommand.Parameters.AddWithValue("?", txtSB2.Text)
                            myCommand.Parameters.AddWithValue("?", txtNet2.Text)

                            myCommand.Parameters.AddWithValue("?", txtValidUptoDD2.Text)
                            myCommand.Parameters.AddWithValue("?", txtValidUptoMM2.Text)
                            myCommand.Parameters.AddWithValue("?", txtValidUptoYYYY2.Text)
                            myCommand.Parameters.AddWithValue("?", CusTitle.ToString)
                            myCommand.Parameters.AddWithValue("?", CusName)

                            myCommand.Parameters.AddWithValue("?", CusAdd1)
                            myCommand.Parameters.AddWithValue("?", CusAdd2)
                            myCommand.Parameters.AddWithValue("?", CusAdd3)
                            myCommand.Parameters.AddWithValue("?", CusPin)

                            ' Each pass that reaches here inserts a new row. No lookup for an
                            ' existing row for the same policy is made.
                            myCommand.ExecuteNonQuery()
                            myCommand.Dispose()

                            'End of Second Query.
                            DGV.Item(3, rowNumber).Value = txtNet1.Text
                        End If

                        ' Reached whether or not a customer row was found.
                        myConnection.Close()
                        myConnection.Dispose()

                        myConnection = Nothing

                    End If
                End If
            End If
        End If

' There are three exits. With doloop1 True (not yet due this month), the code shows the message,
' clears the flag and re-enters here. With doloop2 True (Monthly, first pass), it switches to a
' one-month step with mode "M" and jumps to top. Otherwise the run ends.
nextstep: If Not doloop1 Then
            If Not doloop2 Then
                donext = False
            Else
                doloop2 = False
                modevalue = 1
                mode = "M"
                doloop = True
                GoTo top
            End If
        Else
            doloop1 = False
            MsgBox("No Premium Due", MsgBoxStyle.Information, m.strCompany)
            GoTo nextstep
        End If
    End Sub

    Private Sub btnCreateFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateFile.Click

        ' The click only calls SearchingPol, and this handler does not call btnBuildMBRMaster
        ' itself.
        SearchingPol()

    End Sub
End Class
