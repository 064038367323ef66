' Calculates a back-dating interest amount for a policy whose commencement date falls before today
' within the current financial year, and shows it with the premium-plus-interest total. Loading
' the form and leaving the today box both call FinYear, which writes 1 April of the current
' financial year into BackStart. The calculate button checks the commencement date against that
' start and today, and shifts it by a plan-dependent number of months. It then counts the months
' elapsed and charges 9.5 percent a year on the premium for the first instalment and each later
' one.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Public Class BackDateOld

    Private Sub BackDateOld_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab so the user can step through the fields; this works form-wide
        ' because Load sets KeyPreview.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub BackDateOld_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        Call FinYear()
    End Sub

    Private Sub btnCal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCal.Click
        Dim FromDate, FinDt, MR1 As String

        txtDBIamount.Text = ""
        TextBox1.Text = ""
        ' All dates are read by fixed character positions, so each box must hold dd/mm/yyyy text.
        Dim CommFrom = Mid(BackDOC.Text, 1, 2)
        Dim CommMonth = Mid(BackDOC.Text, 4, 2)
        Dim CommYear = Mid(BackDOC.Text, 7, 4)
        Dim CurrDay = Mid(BackToday.Text, 1, 2)
        Dim CurrMonth = Mid(BackToday.Text, 4, 2)
        Dim CurrYear = Mid(BackToday.Text, 7, 4)

        ' FromToDate's Boolean result gates the whole calculation; False stops with the
        ' financial-year message before any other field is read.
        Dim Ok = FromToDate(BackStart.Text, BackToday.Text, BackDOC.Text)
        If Ok = True Then
        Else
            MsgBox("Dating Back Allowed Financial Year Only.", vbInformation, u.strCompany)
            Exit Sub
        End If

        FinDt = CommFrom & "/" & CommMonth & "/" & CommYear
        Dim LoanInt As Integer = 0
        Dim DBInt As Integer = 0

        ' The plan code is the first three characters of the combo text; an empty code stops the
        ' calculation and returns focus to the combo.
        Dim SPC = Mid(ComboPlan.Text, 1, 3)
        If SPC = "" Then
            Dim yy As Integer = MsgBox("Please select the Plancode", MsgBoxStyle.Information, u.strCompany)
            ComboPlan.Focus()
            Exit Sub

        End If
        ' For these plans the start is pushed three months for commencement in April, May, July or
        ' August, otherwise one month; e.g. commencement 15/05/2004 gives month 8.
        If SPC = "002" Or SPC = "005" Or SPC = "814" Or SPC = "043" Or SPC = "048" Or SPC = "820" Or SPC = "088" Or SPC = "089" Or SPC = "090" Or SPC = "091" Or SPC = "821" Or SPC = "103" Or SPC = "106" Or SPC = "107" Or SPC = "108" Or SPC = "114" Or SPC = "133" Or SPC = "815" Then
            LoanInt = If(Val(CommMonth) = 4 Or Val(CommMonth) = 5 Or Val(CommMonth) = 7 Or Val(CommMonth) = 8, 3, 1)
        End If
        ' The final rounding step overwrites this "0" whenever the calculation runs to the end.
        If SPC = "822" Then
            txtDBIamount.Text = "0"
        End If
        If SPC = "823" Then
            txtDBIamount.Text = "0"
        End If
        If SPC = "041" Or SPC = "150" Or SPC = "102" Or SPC = "152" Or SPC = "159" Or SPC = "160" Or SPC = "162" Or SPC = "167" Or SPC = "165" Or SPC = "168" Or SPC = "169" Or SPC = "171" Or SPC = "174" Or SPC = "816" Or SPC = "178" Or SPC = "184" Or SPC = "185" Then
            LoanInt = 1
        End If
        If SPC = "008" Or SPC = "048" Or SPC = "147" Or SPC = "148" Then
            DBInt = 0
        End If
        ' Indexing is by month number, so index 2 is February with a fixed 28 days; index 0 holds
        ' 31 so that borrowing from month 1 uses December.
        Dim DAYS31() As Integer = {31, 31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31, 0}
        FromDate = Mid(FinDt, 7, 4) '1997

        Dim MthtoAdd = Mid(FinDt, 4, 2) '04
        Dim DaytoAdd = Mid(FinDt, 1, 2) '01
        Dim CurrDate As String
        Dim Day As String
        Dim Month As String
        Dim Year As String
        Dim ReqDay, ReqMonth, ReqYear, ExtraDay As String

        Month = CurrMonth
        Year = CurrYear
        CurrDate = CurrDay
        MR1 = MthtoAdd
        ReqDay = Val(DaytoAdd)
        ReqMonth = Val(MthtoAdd)
        ReqYear = Val(FromDate)

        ReqMonth = Val(MthtoAdd) + LoanInt
        ' Any month past 12 becomes January of the next year, whatever the overflow.
        If Val(ReqMonth) > 12 Then
            ReqMonth = "01"
            ReqYear = Val(FromDate) + 1
        Else
            ReqYear = FromDate
        End If

        If LoanInt = 1 Then
            ' With a one-month shift, a February commencement day moves forward 2 days when the
            ' year is not divisible by 4 and 1 day when it is.
            ReqDay = If(Val(MthtoAdd) = 2, If(Val(FromDate) Mod 4 <> 0, Val(DaytoAdd) + 2, Val(DaytoAdd) + 1), Val(DaytoAdd))
        End If

        If DBInt > 0 Then
            ReqDay = Val(ReqDay) + DBInt
            If Val(ReqDay) > DAYS31(ReqMonth) Then
                ReqDay = Val(ReqDay) - DAYS31(ReqMonth)
                ReqMonth = Val(ReqMonth) + 1

                If Val(ReqMonth) > 12 Then
                    ReqMonth = Val(ReqMonth) - 12
                    ReqYear = Val(ReqYear) + 1
                End If

            Else
                ReqDay = Val(ReqDay)
                ReqMonth = Val(MthtoAdd)
                ReqYear = Val(FromDate)
            End If
        End If

        MR1 = ReqMonth
        Day = ReqDay


        ' Padding to two digits keeps the month and day in dd/mm form.
        If MR1.Length < 2 Then MR1 = "0" & MR1
        If Day.Length < 2 Then Day = "0" & Day

        ' When today's day is before the adjusted day, a month's days are borrowed; e.g. today
        ' 10/09/2004 against 20/05/2004 gives 10 + 31 − 20 = 21 extra days and month 8.
        If Val(CurrDate) < Day Then
            ExtraDay = Val(Val(CurrDate) + DAYS31(Fix(Val(Month - 1)))) - Val(Day)
            Month = Val(Month) - 1
            If Val(Month) = 0 Then
                Month = 12
                Year = Val(Year) - 1
            End If
        Else
            ExtraDay = Val(CurrDate) - Val(Day)
        End If

        ' Continuing the example, month 8 minus 5 gives 3 months with a year difference of 0; the
        ' 21 extra days exceed 14, so the count rounds up to 4.
        If Val(Month) < MR1 Then
            Dim aag = Val(Month) + 12
            Year = Val(Year) - 1
            ReqMonth = Val(aag) - Val(MR1)
        Else
            ReqMonth = Val(Month) - Val(MR1)
        End If
        Dim ReqYr = Val(Year) - Val(ReqYear)

        If Val(ExtraDay) > 14 Then
            ReqMonth = Val(ReqMonth) + 1
        End If

        ' A positive year difference only shows a message, leaving the amount field as it was
        ' cleared or set above.
        If ReqYr > 0 Then
            Dim yy As Integer = MsgBox("Dating Back More than a Year Not available", MsgBoxStyle.Information, u.strCompany)
        Else
            Dim DBIMont As Double = 0.0
            Dim con As OleDbConnection
            Dim dr As OleDbDataReader
            Dim gLoanint As Double

            con = New OleDbConnection(u.strConnAgent)

            con.Open()
            Dim cmd As New OleDbCommand("select dbirate from  DBIrates where plancode = ?", con)
            ' The plan code is bound as a number, so leading zeros in the combo text do not
            ' matter.
            cmd.Parameters.AddWithValue("?", Val(Mid(ComboPlan.Text, 1, 3)))
            dr = cmd.ExecuteReader

            dr.Read()
            ' A non-numeric rate stops the calculation; a missing row is treated as a zero rate.
            If dr.HasRows Then
                If IsNumeric(dr("dbirate")) Then
                    DBIMont = Val(dr("dbirate"))
                Else
                    Dim yy1 As Integer = MsgBox("Dating Back Not availalbe", MsgBoxStyle.Information, u.strCompany)
                    dr.Close()
                    con.Close()
                    Exit Sub
                End If
            Else
                DBIMont = 0.0
            End If
            dr.Close()
            con.Close()
            ' Fixed annual rate in percent; dividing by 1200 turns rate times months into a
            ' monthly fraction.
            gLoanint = 9.5
            Dim osint As Double = 0
            ' Months between instalments: Yearly and Single 12, Half-Yearly 6, Quarterly 3, any
            ' other mode 1.
            Dim dbimonth As Integer = If(Combomode.Text = "Yearly" Or Combomode.Text = "Single", 12, If(Combomode.Text = "Half-Yearly", 6, If(Combomode.Text = "Quarterly", 3, 1)))
            Dim days = Fix(Val(ReqMonth) - 6)
            If ReqYr = 0 Then
                ' Up to 6 months is simple interest; beyond that, interest for the first 6 months
                ' is added to the premium and the rest accrues on the sum. For a premium of 1000
                ' over 8 months: 47.5 + 1047.5 × 9.5 × 2 / 1200 ≈ 64.09.
                If Val(ReqMonth) < 7 Then
                    osint = Val(txtPremium.Text) * gLoanint * Val(ReqMonth) / 1200
                Else
                    Dim s1 As Double = Val(txtPremium.Text) * gLoanint * 6 / 1200
                    Dim s2 As Double = ((Val(txtPremium.Text) + s1) * gLoanint * days) / 1200
                    osint = s1 + s2
                End If

            End If
            Dim DOCAg1 As String = Mid(FinDt, 7, 4)
            Dim DOCAg2 As String = Mid(FinDt, 4, 2)
            Dim DOCAg3 As String = Mid(FinDt, 1, 2)
            Dim taday1 As String = CurrDay
            Dim taday2 As String = CurrMonth
            Dim taday3 As String = CurrYear
            Dim ag As String
            Dim AGComMonth As String
            ' Steps from the shifted-free commencement date to the first instalment after it,
            ' carrying into the next year when the month passes 12.
            ag = Val(DOCAg2) + dbimonth
            If Val(ag) > 12 Then
                ag = Val(ag) - 12
                DOCAg1 = Val(DOCAg1) + 1
            End If

            Dim AGCommYr, AGcomdt, AGCurMN As String
            AGComMonth = Val(ag)
            ' Despite its name, AGCommYr holds the commencement day, AGcomdt the due month and
            ' AGCurMN the due year.
            AGCommYr = Val(DOCAg3)
            AGcomdt = Val(ag)
            AGCurMN = Val(DOCAg1)

            If AGcomdt.Length < 2 Then AGcomdt = "0" & AGcomdt
            If AGCommYr.Length < 2 Then AGCommYr = "0" & AGCommYr

            Dim agaga As String
            ' Same borrow-and-round month count as above, now measured from the first instalment
            ' due date to today.
            If Val(taday1) < Val(AGCommYr) Then
                agaga = Val(Val(taday1) + DAYS31(Fix(Val(taday2) - 1))) - Val(AGCommYr)
                taday2 = Val(taday2) - 1
                If Val(taday2) = 0 Then
                    taday2 = 12
                    taday3 = Val(taday3) - 1
                End If
            Else
                agaga = Val(taday1) - Val(AGCommYr)
            End If
            If Val(taday2) < Val(AGcomdt) Then
                Dim ag1 As String = Val(taday2) + 12
                taday3 = Val(taday3) - 1
                ag = Val(ag1) - Val(AGcomdt)
            Else
                ag = Val(taday2) - Val(AGcomdt)
            End If
            Dim AG2 As String = Val(taday3) - Val(AGCurMN)

            If Val(agaga) > 14 Then
                ag = Val(ag) + 1
            End If
            Dim AMOUNT As Integer
            Dim derdt As Double
            If AG2 > 0 Then
                Dim yy2 As Integer = MsgBox("Dating Back More than a Year Not available", MsgBoxStyle.Information, u.strCompany)
            Else
                AMOUNT = Val(ag)
                derdt = osint
                ' Each later instalment accrues interest for the months left after it; e.g.
                ' quarterly with 7 months counted, the loop charges 4 months, then 1, then stops
                ' at −2.
                If Val(AG2) = 0 Then
                    Dim mth = AMOUNT - dbimonth
                    Do While mth > 0
                        If (mth) < 7 Then
                            osint = Val(txtPremium.Text) * gLoanint * (mth) / 1200
                        Else
                            osint = Val(txtPremium.Text) * gLoanint * 6 / 1200
                            Dim dy As Integer = mth - 6
                            If Val(dy) > 0 Then

                                osint = osint + (Val(txtPremium.Text) + osint) * gLoanint * dy / 1200
                            End If
                        End If
                        derdt = derdt + osint
                        mth = mth - dbimonth
                    Loop

                End If
                ' Any positive amount under 5 is raised to 5 before rounding to a whole number.
                If derdt < 5 And derdt > 0 Then derdt = 5

                txtDBIamount.Text = Math.Round(derdt)
            End If
        End If

        ' The total is always recomputed, so after an early message it shows only the premium.
        TextBox1.Text = Val(txtDBIamount.Text) + Val(txtPremium.Text)
    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

    Private Sub BackToday_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles BackToday.Leave
        Call FinYear()
    End Sub
    Private Sub FinYear()
        'date "16/JUL/2004"
        Dim today As Date = BackToday.Text
        ' The date is converted back to text and cut by position, so this relies on the short date
        ' format being day/month/year.
        Dim tDay As Integer = Mid(CStr(today), 1, 2)
        Dim tMonth As Integer = Mid(CStr(today), 4, 2)
        Dim tYear As Integer = Mid(CStr(today), 7, 4)

        ' The financial year starts on 1 April: 16/07/2004 gives 01/04/2004, and 10/02/2005 also
        ' gives 01/04/2004.
        If tMonth < 4 Then
            tYear = tYear - 1
        End If

        Dim finalDate As String = "01/04/" & tYear
        BackStart.Text = finalDate
    End Sub

End Class
