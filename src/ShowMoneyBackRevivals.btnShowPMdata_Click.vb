' Loads the policy selected in the grid, decides whether a premium is overdue, and fills the form
' with late-fee figures and two "valid upto" dates. The click handler reads one NewPolicyMaster
' row through OleDb and splits its dd?mm?yyyy dates into text boxes. It then picks an interest
' rate from the commencement date and a month count from the payment mode. Next it calls
' calLateFee for today and for each following day until the figure in txtlatefee2 exceeds the one
' in txtlatefee. It shares form-level fields (intRate, round2, dd2, mm2, yyyy2, modevalue, mode,
' rowNumber, CustomerCode) with the rest of the class, so rowNumber must point at the chosen grid
' row before the button is clicked.
Imports System.Data.SQLite
Imports System.Data.OleDb
Imports System.IO


Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class ShowMoneyBackRevivals
    Inherits System.Windows.Forms.Form

    Private Sub btnPrintLetter_Click(sender As System.Object, e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' An empty grid, a single-premium policy or a premium not yet due ends the work with an
    ''' information box; any exception is shown in a critical box by the Catch.
    ''' </summary>
    Private Sub btnShowPMdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPMdata.Click

        Dim myFlag1 As Boolean = False
        Dim myFlag As Boolean = False
        Dim conAvp95 As OleDbConnection = Nothing
        Dim dtrAvp95 As OleDbDataReader = Nothing

        Try
            If (DGV.RowCount = 0) = False Then
                Call frmBlank(Me)

                'Calculating Interest Rate
                intRate = 0
                ' Resets the shared fields so values left by an earlier click do not reach
                ' calLateFee.
                round2 = False
                dd2 = 0
                mm2 = 0
                yyyy2 = 0
                modevalue = 0
                mode = 0

                'Calculating Today's Date
                txtDDtoday.Text = Date.Today.Day
                txtMMtoday.Text = Date.Today.Month
                txtYYYYtoday.Text = Date.Today.Year
                ' Pads the day and month to two digits, so day 5 shows as "05".
                If Val(txtDDtoday.Text) < 10 Then
                    txtDDtoday.Text = "0" & txtDDtoday.Text
                End If
                If Val(txtMMtoday.Text) < 10 Then
                    txtMMtoday.Text = "0" & txtMMtoday.Text
                End If

                Dim strQuery As String

                conAvp95 = New OleDbConnection(u.strConnAgent)
                Dim comAvp95 As OleDbCommand

                'Fetching CustomerCode from DataGridView
                Dim strCusCode As String = ""

                strQuery = ""
                strQuery = "select * from NewPolicyMaster where PolicyNumber= ?"

                If conAvp95.State = ConnectionState.Closed Then
                    conAvp95.Open()
                End If
                comAvp95 = New OleDbCommand(strQuery, conAvp95)
                ' The OleDb provider binds "?" placeholders by position, so "@PolicyNumber" is
                ' only a label. The value comes from column 1 of grid row rowNumber.
                comAvp95.Parameters.AddWithValue("@PolicyNumber", Convert.ToString(DGV.Item(1, rowNumber).Value))
                dtrAvp95 = comAvp95.ExecuteReader


                'Fetching First Record
                Call dtrAvp95.Read()


                CustomerCode = DGV.Item(4, rowNumber).Value

                ' The result of Read is not checked. If no row matches, this first Item access
                ' throws, and the Catch shows the message.
                txtPolicyNo.Text = dtrAvp95.Item("PolicyNumber")
                ' DOC and FUP are cut from their string form by position: characters 1–2 are the
                ' day, 4–5 the month and 7–10 the year, so "15/06/1985" gives 15, 06 and 1985.
                txtDOCdd.Text = Mid(dtrAvp95.Item("DOC").ToString(), 1, 2)
                txtDOCmm.Text = Mid(dtrAvp95.Item("DOC").ToString(), 4, 2)
                txtDOCyyyy.Text = Mid(dtrAvp95.Item("DOC").ToString(), 7, 4)
                txtName.Text = dtrAvp95.Item("CusName")
                txtFUPdd.Text = Mid(dtrAvp95.Item("FUP").ToString(), 1, 2)
                txtFUPmm.Text = Mid(dtrAvp95.Item("FUP").ToString(), 4, 2)
                txtFUPyyyy.Text = Mid(dtrAvp95.Item("FUP").ToString(), 7, 4)

                txtPlanAndTerms.Text = dtrAvp95.Item("PlanCode") & "-" & dtrAvp95.Item("Term") & "-" & dtrAvp95.Item("PPT")

                txtSA.Text = dtrAvp95.Item("SumAssured").ToString
                txtPremium.Text = dtrAvp95.Item("Premium")
                txtMode.Text = dtrAvp95.Item("Mode")

                ' A one-character day or month is padded here, so the yyyymmdd string built below
                ' keeps a fixed width and compares in date order.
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

                txtlatefee.Text = ""
                txtlatefee2.Text = ""
                txtPremiumCount.Text = ""
                txtPremiumCount2.Text = ""
                txtosPremiumAmount.Text = ""
                txtosPremiumAmount2.Text = ""
                txtTotalDues.Text = ""
                txtTotalDues2.Text = ""


                Dim dtpDOC As Date
                Dim ddDOC As Integer
                Dim mmDOC As Integer
                Dim yyyyDOC As Integer

                Dim strMode As String
                Dim intMode As Integer
                Dim premiumMode As Double
                Dim intFUPdd As Integer
                Dim intFUPmm As Integer
                Dim intFupYyyy As Integer
                Dim ddtoday As Integer
                Dim mmtoday As Integer
                Dim yyyytoday As Integer
                Dim premiumAmount As Double

                ddDOC = 0
                mmDOC = 0
                yyyyDOC = 0
                strMode = 0
                intMode = 0
                premiumMode = 0
                intFUPdd = 0
                intFUPmm = 0
                intFupYyyy = 0
                ddtoday = 0
                mmtoday = 0
                yyyytoday = 0
                premiumAmount = 0

                ' Days per month. ar refers to the same array object as mm, so setting February
                ' through ar changes both. February becomes 29 when the current calendar year is
                ' divisible by 4, and that table serves every date stepped below.
                Dim mm() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
                Dim ar() As Integer = mm
                If (Now.Year Mod 4 = 0) Then
                    ar(1) = 29
                End If

                'Reading all variables

                'Reading DOC 
                ddDOC = txtDOCdd.Text
                mmDOC = txtDOCmm.Text
                yyyyDOC = txtDOCyyyy.Text

                'Finding Interest Rate
                If (txtDOCyyyy.Text & txtDOCmm.Text & txtDOCdd.Text) < "19720915" Then
                    ' The bands compare concatenated yyyymmdd strings, which order like dates only
                    ' because each part has a fixed width. Below "19720915" the rate is 6, up to
                    ' "19861231" it is 7.5, and above that 9.5; for example "19800101" gives 7.5.
                    intRate = 6
                ElseIf (txtDOCyyyy.Text & txtDOCmm.Text & txtDOCdd.Text) > "19720914" And (txtDOCyyyy.Text & txtDOCmm.Text & txtDOCdd.Text) <= "19861231" Then
                    intRate = 7.5
                Else
                    intRate = 9.5
                End If

                'Reading Mode of Premium Payment
                premiumMode = intRate

                ' Maps the mode text to the months between premiums (12, 6, 3 or 1) plus a
                ' one-letter code. Any other text, including empty, is treated as single premium
                ' and sets myFlag to stop the remaining work.
                If txtMode.Text = "Yearly" Then
                    modevalue = 12
                    mode = "Y"
                ElseIf txtMode.Text = "Half Yearly" Then
                    modevalue = 6
                    mode = "H"
                ElseIf txtMode.Text = "Quarterly" Then
                    modevalue = 3
                    mode = "Q"
                ElseIf txtMode.Text = "Monthly" Then
                    modevalue = 1
                    mode = "M"
                Else
                    MsgBox("It is a Single Premium Policy.", MsgBoxStyle.Information, u.strCompany)
                    myFlag = True
                End If

                If myFlag = False Then
                    'Reading Defaulted FUP

                    strMode = txtMode.Text
                    intMode = modevalue
                    intFUPdd = txtDOCdd.Text
                    intFUPmm = txtFUPmm.Text
                    intFupYyyy = txtFUPyyyy.Text

                    'Reading Today's Date
                    ddtoday = txtDDtoday.Text
                    mmtoday = txtMMtoday.Text
                    yyyytoday = txtYYYYtoday.Text

                    'Reading Premium
                    premiumAmount = Val(txtPremium.Text)

                    'Coping Today's Date To Later Date Text Boxes
                    txtDD1.Text = txtDDtoday.Text
                    txtMM1.Text = txtMMtoday.Text
                    txtYYYY1.Text = txtYYYYtoday.Text

                    ' Turns both dates into a month count (year*12+month) so they compare in one
                    ' step. FUP 03/2024 gives 24291 and today 05/2024 gives 24293, so a premium is
                    ' due; a FUP in a later month goes to the "No Premium Due" branch.
                    Dim totalMonths1 As Integer = intFUPmm + (intFupYyyy * 12)
                    Dim totalMonths2 As Integer = mmtoday + (yyyytoday * 12)

                    'Next Code will check that Whether Today is Due or not!
                    If totalMonths1 <= totalMonths2 Then

                        'Next Code Will Check Whether FUP Date Condition Is Satisfied!

                        If totalMonths1 = totalMonths2 Then
                            ' In the FUP month itself, the premium counts as due only once today's
                            ' day reaches the FUP day.
                            If ddtoday < Val(txtFUPdd.Text) Then
                                MsgBox("No Premium Due", MsgBoxStyle.Information, u.strCompany)
                                myFlag = True
                            End If
                        End If


                        'Proceed Accordingly............
                        If myFlag = False Then
                            ' The first call uses today's date with round2 still False.
                            Call calLateFee(ddDOC, mmDOC, yyyyDOC, strMode, intMode, intFUPmm, intFupYyyy, ddtoday, mmtoday, yyyytoday, premiumMode, premiumAmount)

                            dd2 = ddtoday
                            mm2 = mmtoday
                            yyyy2 = yyyytoday

                            ' Steps one day at a time from today, rolling the day into the next
                            ' month and month 13 into January of the next year by the ar table.
                            ' Each step calls calLateFee with round2 True. The only exit is the
                            ' jump to Exit4, taken at the first day where txtlatefee2 exceeds
                            ' txtlatefee.
                            Do
                                round2 = True
                                dd2 = dd2 + 1
                                If dd2 > ar(mm2 - 1) Then
                                    dd2 = dd2 - ar(mm2 - 1)
                                    mm2 = mm2 + 1
                                    If mm2 > 12 Then
                                        mm2 = mm2 - 12
                                        yyyy2 = yyyy2 + 1
                                    End If
                                End If
                                Call calLateFee(ddDOC, mmDOC, yyyyDOC, strMode, intMode, intFUPmm, intFupYyyy, dd2, mm2, yyyy2, premiumMode, premiumAmount)

                                If Val(txtlatefee.Text) < Val(txtlatefee2.Text) Then
                                    GoTo Exit4
                                End If
                            Loop While 1 = 1
Exit4:

                            'Calculating new valid upto
                            Dim newday1 As String = ""
                            Dim newmonth1 As String = ""
                            Dim newyear1 As String = ""

                            ' Valid-upto is the day before the date in the ThisdayDD2/MM2/YYYY2
                            ' boxes. When that day is 1, the previous month's last day comes from
                            ' ar((month+10) Mod 12): March gives ar(1), which is 28 or 29, and
                            ' January gives ar(11) = 31, with month 12 of the previous year.
                            If (Val(ThisdayDD2.Text) - 1) <= 0 Then
                                newday1 = ar((Val(ThisdayMM2.Text) + 10) Mod 12)
                                newmonth1 = (Val(ThisdayMM2.Text) - 1).ToString()  'Decreasing One Month
                                If Val(newmonth1) = 0 Then
                                    newmonth1 = "12"
                                    newyear1 = (Val(ThisdayYYYY2.Text) - 1).ToString()
                                Else
                                    newyear1 = ThisdayYYYY2.Text
                                End If
                            Else
                                newday1 = Val(ThisdayDD2.Text) - 1
                                newmonth1 = ThisdayMM2.Text
                                newyear1 = ThisdayYYYY2.Text
                            End If

                            txtvaliduptoDD1.Text = newday1.ToString()
                            txtValidUptoMM1.Text = newmonth1.ToString()
                            txtValidUptoYYYY1.Text = newyear1.ToString()

                            txtValidUptoDD2.Text = newday1.ToString()
                            ' The second valid-upto date keeps the same day one month later, capped
                            ' at that month's last day. Month
                            ' 13 wraps to 1 with the year plus one, so 15/12/2024 becomes
                            ' 15/01/2025.
                            txtValidUptoMM2.Text = Val(newmonth1.ToString()) + 1
                            txtValidUptoYYYY2.Text = newyear1.ToString()

                            If Val(txtValidUptoMM2.Text) = 13 Then
                                txtValidUptoMM2.Text = 1
                                txtValidUptoYYYY2.Text = Val(txtValidUptoYYYY2.Text) + 1
                            End If
                            txtValidUptoDD2.Text = Math.Min(Val(newday1), ar(CInt(Val(txtValidUptoMM2.Text)) - 1)).ToString()

                            ' Setting the connection to Nothing after disposing it makes the
                            ' Finally block skip a second Dispose. The reader stays open until
                            ' Finally closes it.
                            conAvp95.Close()
                            conAvp95.Dispose()
                            conAvp95 = Nothing


                            myFlag1 = True
                        End If

                    Else
                        MsgBox("No Premium Due", MsgBoxStyle.Information, u.strCompany)
                    End If

                End If

            Else
                MsgBox("First Click on Create File Button", MsgBoxStyle.Information, u.strCompany)
            End If


        Catch ex As Exception
            myFlag1 = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, u.strCompany)
        Finally
            ' Finally runs on every path, including the early message-box exits, so the reader and
            ' any connection not yet released are closed here.
            If dtrAvp95 IsNot Nothing Then dtrAvp95.Close()
            If conAvp95 IsNot Nothing Then conAvp95.Dispose()
        End Try

    End Sub
End Class
