' Works out how many premiums are overdue on a policy, the late fee on them and the total dues,
' from the commencement date, mode, modal premium and first unpaid due month, measured up to
' today. Policy data comes from an OleDb database: customer and policy lists fill the combo boxes,
' and picking a policy or typing a policy-number prefix copies its dates, mode and premium into
' the form. btnCal_Click first runs calLateFeeWithin6Months, which handles delays under six months
' with month-by-month simple interest. Only when that leaves LateFee6CalculatedBit false does
' btnCal_Click go on to calLateFee, which uses a latefeetable factor for up to 60 months. Button1
' instead hands the same fields to NEWLATEFEE, and the fields intrate, mode, modevalue and the
' status flags are state shared by all these routines.
Imports System.Data.OleDb
Public Class Otherpolicylatefee
    ''' <summary>
    ''' Interest rate chosen by commencement-date band (6, 7.5 or 9.5). btnCal_Click, FillData and
    ''' LB_SelectedIndexChanged set it, and it is shown in txtIntRate.
    ''' </summary>
    Dim intrate As Double
    ''' <summary>
    ''' calLateFeeWithin6Months writes its results to the output boxes only while this is 0.
    ''' Selecting a customer or a policy sets it to 0, and so does btnCal_Click before it calls
    ''' calLateFee.
    ''' </summary>
    Dim round2 As Integer
    Dim dd2, mm2, yyyy2 As Integer
    ''' <summary>
    ''' Months covered by one premium: 12 for yearly, 6 for half-yearly, 3 for quarterly and 1 for
    ''' monthly. calLateFeeWithin6Months and calLateFee set it before they divide month counts by
    ''' it.
    ''' </summary>
    Dim modevalue As Integer
    ''' <summary>
    ''' One-letter mode code (Y, H, Q or M), passed as the mode key to the latefeetable lookup.
    ''' </summary>
    Dim mode As String
    ''' <summary>
    ''' Late fee after RoundThePaises has rounded its hundredths up to a multiple of ten.
    ''' </summary>
    Dim LateFee As Double
    ''' <summary>
    ''' Status flags shared by the routines. NoCalToBeDone marks a lapse beyond 60 months and
    ''' GracePeriodBit a premium still within grace. LateFee6CalculatedBit means
    ''' calLateFeeWithin6Months already settled the case, so btnCal_Click must not run calLateFee.
    ''' </summary>
    Dim NoCalToBeDone, GracePeriodBit, LateFee6CalculatedBit As Boolean
    ''' <summary>
    ''' Sum of the table-based fee and the remainder-based fee from calLateFee, before it is rounded
    ''' for display.
    ''' </summary>
    Dim GrandTotalInterest As Double
    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub
    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Runs the short-delay calculation first; only if that did not settle the case does it check
    ''' the inputs and call calLateFee. The outer loop runs at most twice: the second pass happens
    ''' only for Monthly mode, entered with CalCompleted set so that every check is skipped and
    ''' premiumYears is 1. The messages for a missing mode and for no premium due come from the
    ''' trailing inner loops, which end in Return.
    ''' </summary>
    Private Sub btnCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCal.Click
        ' CalCompleted marks the Monthly re-entry, December that today is before the due day
        ' within the due month, MODAL that the mode is Monthly, PPT that the mode box is empty,
        ' and RetFlag that a check failed.
        Dim CalCompleted As Boolean = False
        Dim December As Boolean = False
        Dim MODAL As Boolean = False
        Dim PPT As Boolean = False
        Dim RetFlag As Boolean = False
        ' Must run before any check here. When it sets LateFee6CalculatedBit, the whole first
        ' block is skipped and control falls through the trailing loop to Return.
        calLateFeeWithin6Months()

        Dim premiumYears, SAmount As Integer
        ' These locals hide the class fields dd2, mm2 and yyyy2 inside this method.
        Dim dd, mm, yyyy, dd1, mm1, yyyy1, dd2, mm2, yyyy2 As Integer
        Dim AmtPaidPerPremium, PremiumAmount As Double
        Dim smode As String

        Do
            If CalCompleted = True Or LateFee6CalculatedBit = False Then
                If CalCompleted = False Then
                    txtLateFee.Text = ""
                    txtPremiumCount.Text = ""
                    txtosPremiumAmount.Text = ""
                    txtTotalDues.Text = ""
                    dd = Val(CombodocDD.Text)
                    mm = Val(CombodocMM.Text)
                    yyyy = Val(CombodocYYYY.Text)
                    smode = 0
                    SAmount = 0
                    AmtPaidPerPremium = 0
                    dd1 = 0
                    mm1 = 0
                    yyyy1 = 0
                    dd2 = 0
                    mm2 = 0
                    yyyy2 = 0
                    PremiumAmount = 0
                    Dim MonthDays() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
                    Dim refMonths As Integer() = MonthDays
                    If Now.Year Mod 4 = 0 Then refMonths(1) = 29

                    ' Padding month and day to two digits makes the joined year-month-day text
                    ' fixed width, so the string comparisons below follow date order; for example
                    ' 1986, 12, 31 gives 19861231. The padding is written back into the combo
                    ' boxes themselves.
                    If CombodocMM.Text.Length < 2 Then
                        CombodocMM.Text = "0" & CombodocMM.Text
                    End If

                    If CombodocDD.Text.Length < 2 Then
                        CombodocDD.Text = "0" & CombodocDD.Text
                    End If

                    dd = Val(CombodocDD.Text)
                    mm = Val(CombodocMM.Text)
                    yyyy = Val(CombodocYYYY.Text)
                    ' Three rate bands by commencement-date text: below the first constant gives
                    ' 6, up to and including the second constant gives 7.5, and later dates give
                    ' 9.5. The inner Not test depends only on its upper bound, because the outer
                    ' Else already ensures the text is at least the first constant.
                    If CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text < "19720915" Then
                        intrate = 6
                    Else
                        If Not (CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text > "19720914" And CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text <= "19861231") Then
                            intrate = 9.5
                        Else
                            intrate = 7.5
                        End If
                    End If
                    ' Despite its name, this local carries the rate and is passed to calLateFee as
                    ' xirate. The premium is passed separately as PremiumAmount.
                    AmtPaidPerPremium = intrate ' Premium Interest Rate
                    txtIntRate.Text = intrate.ToString  ' Premium Interest Rate
                    ' Customer and policy are required only when CBNOMASTER is ticked and a policy
                    ' number has been typed. In that case an empty mode sets PPT, and the trailing
                    ' loop then asks for the mode once.
                    If CBNOMASTER.Checked = True And txtPolNo.Text <> "" Then
                        If cmb_ccode.Text = "" Then
                            MsgBox("Please Select Customer Name.", MsgBoxStyle.Information)
                            cmb_ccode.Focus()
                            RetFlag = True
                        Else
                            If cmb_policy.Text <> "" Then
                                PPT = ComboMode.Text = ""
                            Else
                                MsgBox("Please Select Policy No.", MsgBoxStyle.Information)
                                cmb_policy.Focus()
                                RetFlag = True
                            End If
                        End If
                    End If
                End If
                ' These nested guards let the Monthly second pass (CalCompleted True) skip every
                ' check and go straight to the calculation.
                If CalCompleted = True Or PPT = False Then
                    If CalCompleted = True Or RetFlag = False Then
                        If CalCompleted = True Or RetFlag = False Then
                            If CalCompleted = False Then
                                premiumYears = 0
                            End If
                            If CalCompleted = False And ComboMode.Text = "" Then
                                MsgBox("Please select the mode")
                                ComboMode.Focus()
                            Else
                                If CalCompleted = True Or txtPremium.Text <> "" Then
                                    If CalCompleted = False Then
                                        ' premiumYears holds the months per premium (12, 6 or 3),
                                        ' and mode holds the matching letter.
                                        If ComboMode.Text = "Yearly" Then
                                            premiumYears = 12
                                            mode = "Y"
                                        ElseIf ComboMode.Text = "Half Yearly" Then
                                            premiumYears = 6
                                            mode = "H"
                                        ElseIf ComboMode.Text = "Quarterly" Then
                                            premiumYears = 3
                                            mode = "Q"
                                        Else
                                            ' Monthly sets MODAL and leaves premiumYears at 0; the
                                            ' trailing loop then sets it to 1 and re-enters. Any
                                            ' other text is treated as a single-premium policy and
                                            ' sets RetFlag, which stops the calculation.
                                            MODAL = ComboMode.Text = "Monthly"
                                            If Not MODAL Then
                                                MsgBox("It is a Single Premium POlicy.", MsgBoxStyle.OkOnly)
                                                RetFlag = True
                                            End If
                                        End If
                                    End If
                                    MsgBox(intrate)
                                    MsgBox(mode)
                                    If CalCompleted = True Or MODAL = False Then
                                        If CalCompleted = True Or RetFlag = False Then
                                            CalCompleted = False
                                            smode = ComboMode.Text
                                            SAmount = premiumYears
                                            ' The due day is taken from the commencement day;
                                            ' FillData likewise copies the commencement day into
                                            ' ComboFUPdd.
                                            dd1 = Val(CombodocDD.Text)
                                            mm1 = Val(CombofupMM.Text)
                                            yyyy1 = Val(ComboFUPyyyy.Text)
                                            ' Today's date is written back into the display boxes
                                            ' and used as the end date of the calculation.
                                            ThisdayDD.Text = Today.Day
                                            ThisdayMM.Text = Today.Month
                                            ThisdayYYYY.Text = Today.Year
                                            dd2 = Val(Today.Day)
                                            mm2 = Val(Today.Month)
                                            yyyy2 = Val(Today.Year)
                                            PremiumAmount = Val(txtPremium.Text)
                                            ' Months are counted from year 0 so that the due month
                                            ' and the current month compare as single integers;
                                            ' for example, March 2024 is 3 + 2024 × 12 = 24291.
                                            Dim fupMonthYear As Integer = mm1 + (yyyy1 * 12)
                                            Dim currentMonthYear As Integer = mm2 + yyyy2 * 12
                                            If fupMonthYear <= currentMonthYear Then
                                                ' Within the due month itself, a today earlier than
                                                ' ComboFUPdd means the premium is not yet due.
                                                ' December is then set, which leads to the No
                                                ' Premium Due message.
                                                If fupMonthYear = currentMonthYear Then
                                                    December = dd2 < Val(ComboFUPdd.Text)
                                                End If
                                                If Not December Then
                                                    ' Keeps round2 at 0, so calLateFeeWithin6Months
                                                    ' writes its output on later runs.
                                                    round2 = 0
                                                    ' Arguments in order: commencement day, month and
                                                    ' year; mode text; months per premium; due month and
                                                    ' year; today's day, month and year; rate; premium.
                                                    calLateFee(dd, mm, yyyy, smode, SAmount, mm1, yyyy1, dd2, mm2, yyyy2, AmtPaidPerPremium, PremiumAmount)
                                                    ' Clears at most one flag per click, with
                                                    ' NoCalToBeDone taking precedence over
                                                    ' GracePeriodBit.
                                                    If NoCalToBeDone Then
                                                        NoCalToBeDone = False
                                                    ElseIf GracePeriodBit Then
                                                        GracePeriodBit = False
                                                    End If
                                                End If
                                            Else
                                                MsgBox("No Premium Due", MsgBoxStyle.Information)
                                            End If
                                        End If
                                    End If
                                Else
                                    MsgBox("Please Fill in the Premium Amount")
                                    txtPremium.Focus()
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Trailing control. With neither December nor Monthly pending, it returns, first
            ' showing "Please select the Mode." once if PPT is set. For Monthly it sets
            ' premiumYears to 1 and mode to M, then repeats the outer loop. For December it shows
            ' No Premium Due once and then returns.
            Do
                If December = False Then
                    If MODAL = False Then
                        Do
                            If PPT = False Then
                                RetFlag = False
                                Return
                            End If
                            PPT = False
                            MsgBox("Please select the Mode.", MsgBoxStyle.Information)
                            ComboMode.Focus()
                        Loop
                    End If
                    MODAL = False
                    premiumYears = 1
                    mode = "M"
                    CalCompleted = True
                End If
                If CalCompleted Then Exit Do
                December = False
                MsgBox("No Premium Due", MsgBoxStyle.Information)
            Loop
        Loop While CalCompleted

    End Sub

    ''' <summary>
    ''' Computes the premiums outstanding from the due month to today and their late fee, for delays
    ''' of up to 60 months. The fee has two parts: a latefeetable factor applied over the whole
    ''' premiums counted, and simple interest on one premium for the leftover months and days.
    ''' Monthly mode sets MODAL, and the closing lines then set modevalue to 1 and mode to M and
    ''' loop once more with CalCompleted True.
    ''' </summary>
    Private Sub calLateFee(ByVal xcombodocDD As Object, ByVal xcombodocMM As Object, ByVal xcombodocYYYY As Object,
    ByVal xcomboMode As Object,
    ByVal xmodevalue As Object,
    ByVal xcomboFUPmm As Object, ByVal xcomboFUPyyyy As Object,
    ByVal xThisdayDD As Object, ByVal xThisdayMM As Object, ByVal xThisdayYYYY As Object,
    ByVal xirate As Object, ByVal xpremium As Object)
        Dim CalCompleted As Boolean = False
        Dim MODAL As Boolean = False
        Dim December As Boolean = False
        Dim PPT As Boolean = False
        Dim dd, mm, yyyy, dd1, mm1, yyyy1, dd2, mm2, yyyy2 As Integer
        Dim AmtPaidPerPremium, lText1, TotalWithoutLateFee As Double

        ' February gets 29 days when the current year is divisible by 4. The array is used below
        ' to borrow a month's days.
        Dim MonthDays() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
        Dim refMonths As Integer() = MonthDays
        If Now.Year Mod 4 = 0 Then refMonths(1) = 29
        AmtPaidPerPremium = xpremium
        ' Due month and current month as single month indexes (year × 12 + month). lText1 holds
        ' the due index and TotalWithoutLateFee today's index.
        lText1 = (xcomboFUPyyyy * 12) + xcomboFUPmm
        TotalWithoutLateFee = (xThisdayYYYY * 12) + xThisdayMM
        dd1 = xcombodocDD
        mm1 = xcomboFUPmm
        yyyy1 = xcomboFUPyyyy
        dd = xcombodocDD
        mm = xcombodocMM
        yyyy = xcombodocYYYY
        dd2 = xThisdayDD
        mm2 = xThisdayMM
        yyyy2 = xThisdayYYYY

        Do
            ' A due month later than the current month falls through to the No Premium Due
            ' message. The same month with today before ComboFUPdd sets December and skips the
            ' calculation.
            If CalCompleted = True Or lText1 <= TotalWithoutLateFee Then
                If CalCompleted = False Then
                    If (lText1 = TotalWithoutLateFee) Then
                        December = dd2 < Val(ComboFUPdd.Text)
                    End If
                End If

                If CalCompleted = True Or December = False Then
                    If CalCompleted = False Then
                        ' Maps the mode text to months per premium and the latefeetable key. Any
                        ' text other than the four modes counts as a single premium and sets PPT,
                        ' which blocks the calculation.
                        If xcomboMode = "Yearly" Then
                            modevalue = 12
                            mode = "Y"

                        ElseIf (xcomboMode = "Half Yearly") Then
                            modevalue = 6
                            mode = "H"

                        ElseIf (xcomboMode = "Quarterly") Then
                            modevalue = 3
                            mode = "Q"
                        Else
                            MODAL = (xcomboMode = "Monthly")
                            If (MODAL = False) Then
                                MsgBox("It is a Single Premium POlicy.")
                                PPT = True
                            End If
                        End If
                    End If
                    If CalCompleted = True Or MODAL = False Then
                        If CalCompleted = True Or PPT = False Then
                            ' Cleared first, so the closing lines can tell a finished Monthly pass
                            ' from a pending one.
                            CalCompleted = False

                            Dim InsertDD As Integer = 0
                            Dim InsertMM As Integer = 0
                            Dim YyyyMOD12 As Integer = 0
                            ' Index of the previous month in refMonths (month − 2, zero-based).
                            ' For January this would be −1; it is clamped to 0, which gives 31
                            ' days, the same as December.
                            YyyyMOD12 = mm2 - 2
                            If YyyyMOD12 <= 0 Then
                                YyyyMOD12 = 0
                            End If
                            ' Borrows when today's day is before the due day: adds the previous
                            ' month's days and drops a month. For example, with today 10 March,
                            ' due day 25 and a non-leap current year: 10 + 28 = 38, the month
                            ' becomes 2, and InsertDD = 13.
                            If dd2 = dd1 Then
                                InsertDD = 0
                            ElseIf (dd2 <= dd1) Then
                                dd2 = dd2 + refMonths(YyyyMOD12)
                                mm2 = mm2 - 1
                                InsertDD = dd2 - dd1
                            Else
                                InsertDD = dd2 - dd1
                            End If

                            ' Borrows a year when the adjusted month is before the due month, so
                            ' that InsertMM stays between 0 and 11.
                            If mm2 >= mm1 Then
                                InsertMM = mm2 - mm1
                            Else
                                mm2 = mm2 + 12
                                yyyy2 = yyyy2 - 1
                                InsertMM = mm2 - mm1
                            End If

                            ' Whole months from the due month to today. A part month of days adds
                            ' one more, but only when at least one whole month has passed; for
                            ' example, due day 10 in May and today 20 August gives 3 months plus
                            ' 10 days, so 4.
                            Dim PremiumsCount As Integer = ((yyyy2 - yyyy1) * 12 + InsertMM)

                            ' InsertDD is kept as the days-late figure for the interest on days
                            ' below.
                            Dim GraceDays As Integer = InsertDD
                            If InsertDD > 0 Then
                                If PremiumsCount > 0 Then
                                    PremiumsCount = PremiumsCount + 1
                                End If
                            End If
                            ' Under one month (days alone do not raise the count here) means the
                            ' first unpaid premium is still in grace: one premium is due and no
                            ' fee is charged.
                            If PremiumsCount < 1 Then
                                MsgBox("Policy in grace period")
                                GracePeriodBit = True
                                txtPremiumCount.Text = 1
                                txtosPremiumAmount.Text = xpremium
                                txtLateFee.Text = ""
                                txtTotalDues.Text = xpremium
                            ElseIf (PremiumsCount <= 60) Then
                                ' Restores today's unadjusted day, month and year, because the
                                ' borrowing above changed dd2, mm2 and yyyy2.
                                dd = xcombodocDD
                                mm = xcombodocMM
                                yyyy = xcombodocYYYY

                                dd2 = xThisdayDD
                                mm2 = xThisdayMM
                                yyyy2 = xThisdayYYYY

                                ' Month gap from the due month to today, and its remainder over
                                ' the mode length. For example, quarterly, due January 2023, today
                                ' 20 August 2023 and commencement day 10: the gap is 7,
                                ' ModalMonths is 1, there is no day reduction, and PremiumCount =
                                ' Int(7/3) + 1 = 3.
                                Dim NowMonthYear As Integer = (yyyy2 * 12) + mm2
                                Dim DOCMonthYear As Integer = (yyyy1 * 12) + mm1
                                Dim TotalDuesAfterDoc As Integer = NowMonthYear - DOCMonthYear
                                Dim ModalMonths As Integer = TotalDuesAfterDoc Mod modevalue

                                Dim DaysLate As Integer = GraceDays
                                ' Today before the commencement day means this month's premium has
                                ' not yet fallen due, so one month is dropped before counting.
                                If dd2 < dd Then
                                    TotalDuesAfterDoc = TotalDuesAfterDoc - 1
                                End If
                                ' Int floors the division, and the +1 counts the premium that fell
                                ' due at the start of the gap.
                                Dim PremiumCount As Integer = CInt(Int(TotalDuesAfterDoc / modevalue))
                                PremiumCount = PremiumCount + 1

                                Dim firstInterestRate As Double = 0.0
                                ' The rate is recomputed from the commencement-date text using the
                                ' same three bands as btnCal_Click.
                                If CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text >= "19720915" Then
                                    firstInterestRate = If(CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text > "19720914" And CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text <= "19861231",
                                    7.5, 9.5)
                                Else
                                    firstInterestRate = 6.0
                                End If

                                ' Looks up the factor for this mode letter, rate and premium
                                ' count. Factor × premium, minus the premiums themselves, is the
                                ' fee on the whole premiums. With no matching row the factor is 0.
                                Dim secondInterestFactor As Double = findInterestFactor(mode, PremiumCount, firstInterestRate)
                                Dim lateFee1 As Double = secondInterestFactor * AmtPaidPerPremium - AmtPaidPerPremium * PremiumCount
                                ' Interest on the remaining months at rate/12 per cent, rounded to
                                ' whole units; then interest on the leftover days at rate/365 per
                                ' cent is added and rounded again. For example, premium 1000, rate
                                ' 9.5, 1 month and 10 days: 7.92 rounds to 8, plus 2.60 gives
                                ' 10.60, which rounds to 11. Math.Round rounds halves to even.
                                Dim lateFee2 As Double = Math.Round(AmtPaidPerPremium * firstInterestRate * ModalMonths / 1200.0, 0)
                                lateFee2 = Math.Round(lateFee2 + (AmtPaidPerPremium * firstInterestRate * DaysLate / 36500.0), 0)
                                GrandTotalInterest = lateFee1 + lateFee2
                                ' The outstanding amount is PremiumCount premiums, and total dues
                                ' add the rounded fee to it.
                                txtPremiumCount.Text = PremiumCount
                                txtosPremiumAmount.Text = PremiumCount * AmtPaidPerPremium
                                txtLateFee.Text = Math.Round(GrandTotalInterest, 0)
                                txtTotalDues.Text = Math.Round(Val(txtLateFee.Text) + Val(txtosPremiumAmount.Text), 0)
                            Else
                                ' More than 60 months is treated as a lapse beyond five years: no
                                ' figures are written, and NoCalToBeDone is set for btnCal_Click
                                ' to clear.
                                MsgBox("Policy lapsed for more than 5 years")
                                NoCalToBeDone = True
                            End If
                        End If
                    End If
                End If
            Else
                MsgBox("No Premium Due", MsgBoxStyle.Information)
            End If

            ' Closing control. Outside Monthly it returns, first showing No Premium Due once if
            ' December was set. For Monthly it sets modevalue to 1 and mode to M and repeats the
            ' loop with CalCompleted True, which skips the mode checks.
            If MODAL = False Then
                Do
                    If December = False Then
                        PPT = False
                        Return
                    End If
                    December = False
                    MsgBox("No Premium Due", MsgBoxStyle.Information)
                Loop
            End If
            MODAL = False
            modevalue = 1
            mode = "M"
            CalCompleted = True
        Loop While CalCompleted
    End Sub

    ''' <summary>
    ''' Fills the fixed lists and the customer list from the database. LB, the list of policy-number
    ''' suggestions, starts hidden.
    ''' </summary>
    Private Sub Otherpolicylatefee_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Fixed plan codes offered in pmPLANCODE, which Button1 passes to NEWLATEFEE.
        pmPLANCODE.Items.Add("002")
        pmPLANCODE.Items.Add("005")
        pmPLANCODE.Items.Add("008")
        pmPLANCODE.Items.Add("014")
        pmPLANCODE.Items.Add("041")
        pmPLANCODE.Items.Add("048")
        pmPLANCODE.Items.Add("050")
        pmPLANCODE.Items.Add("075")
        pmPLANCODE.Items.Add("088")
        pmPLANCODE.Items.Add("089")
        pmPLANCODE.Items.Add("090")
        pmPLANCODE.Items.Add("091")
        pmPLANCODE.Items.Add("093")
        pmPLANCODE.Items.Add("102")
        pmPLANCODE.Items.Add("103")
        pmPLANCODE.Items.Add("106")
        pmPLANCODE.Items.Add("107")
        pmPLANCODE.Items.Add("108")
        pmPLANCODE.Items.Add("114")
        pmPLANCODE.Items.Add("133")
        pmPLANCODE.Items.Add("136")
        pmPLANCODE.Items.Add("149")
        pmPLANCODE.Items.Add("159")
        pmPLANCODE.Items.Add("162")
        pmPLANCODE.Items.Add("164")
        pmPLANCODE.Items.Add("165")
        pmPLANCODE.Items.Add("167")
        pmPLANCODE.Items.Add("168")
        pmPLANCODE.Items.Add("171")
        pmPLANCODE.Items.Add("175")
        pmPLANCODE.Items.Add("178")
        pmPLANCODE.Items.Add("179")
        pmPLANCODE.Items.Add("184")
        pmPLANCODE.Items.Add("185")
        pmPLANCODE.Items.Add("186")
        pmPLANCODE.Items.Add("190")
        pmPLANCODE.Items.Add("192")
        pmPLANCODE.Items.Add("807")
        pmPLANCODE.Items.Add("810")
        pmPLANCODE.Items.Add("812")


        LB.Visible = False
        CBNOMASTER.Checked = False
        cmb_policy.Items.Clear()
        ' Loads every customer name into cmb_ccode.
        FILLCODE()

        ComboMode.Items.Add("Yearly")
        ComboMode.Items.Add("Half Yearly")
        ComboMode.Items.Add("Quarterly")
        ComboMode.Items.Add("Monthly")

        ' Days 1 to 31 and months 1 to 12; the counter is incremented before each Add.
        Dim i As Integer = 0
        Do While i < 31
            i = i + 1
            CombodocDD.Items.Add(i)
            ThisdayDD.Items.Add(i)
            ComboFUPdd.Items.Add(i)
        Loop

        i = 0
        Do While i < 12
            i = i + 1
            CombodocMM.Items.Add(i)
            ThisdayMM.Items.Add(i)
            CombofupMM.Items.Add(i)
        Loop

        ' Years from the current year down to 1960. The counter starts one above and is
        ' decremented before each Add, so the last pass adds 1960 when i was 1961.
        i = Now.Year + 1
        Do While i > 1960
            i = i - 1
            CombodocYYYY.Items.Add(i)
            ComboFUPyyyy.Items.Add(i)
            ThisdayYYYY.Items.Add(i)
        Loop

        txtLateFee.Text = ""
        txtPremiumCount.Text = ""
        txtosPremiumAmount.Text = ""
        txtTotalDues.Text = ""
        ThisdayDD.Text = Today.Day
        ThisdayMM.Text = Today.Month
        ThisdayYYYY.Text = Today.Year
    End Sub

    ''' <summary>
    ''' Handles delays under six months with simple monthly interest on each outstanding premium,
    ''' and covers the grace-period, first-due and lapsed cases. It sets LateFee6CalculatedBit in
    ''' the cases it settles; with six or more months overdue the flag ends false, and btnCal_Click
    ''' goes on to calLateFee. Monthly mode first skips the calculation, sets modevalue to 1 and
    ''' repeats with CalCompleted. Late yearly, half-yearly and quarterly cases add one month and
    ''' repeat with MOD6 set, which skips recomputing the elapsed time.
    ''' </summary>
    Private Sub calLateFeeWithin6Months()
        Dim premiumMonths, lateDays As Integer
        Dim CalCompleted As Boolean = False
        Dim QLate As Boolean = False
        Dim YHLate As Boolean = False
        Dim FirstDue As Boolean = False
        Dim MOD6 As Boolean = False
        Dim NOMODAL As Boolean = False
        Dim MODAL As Boolean = False
        ' Starts false on each run, so btnCal_Click skips calLateFee only when this run settled
        ' the case.
        LateFee6CalculatedBit = False
        Dim irate As Double
        Dim mm1, yyyy1, dd2, mm2, yyyy2 As Integer
        Dim AmtPaidPerPremium As Double
        Dim dd, mm, yyyy, dd1 As Integer
        Dim premiumMonthsRemainingAfterYears As Integer
        Dim MonthDays() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
        Dim refMonths As Integer() = MonthDays
        If Now.Year Mod 4 = 0 Then refMonths(1) = 29

        irate = 0
        ' Same three commencement-date bands as elsewhere. The rate shown in txtIntRate is read
        ' back by the interest loop below.
        If CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text >= "19720915" Then
            irate = If(CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text > "19720914" And CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text <= "19861231",
            7.5, 9.5)
        Else
            irate = 6
        End If
        txtIntRate.Text = irate.ToString
        dd2 = Val(Today.Day)
        mm2 = Val(Today.Month)
        yyyy2 = Val(Today.Year)
        ' Premium, commencement date and due month and year are read from the boxes; the due day
        ' is taken as the commencement day.
        AmtPaidPerPremium = Val(txtPremium.Text)
        dd = Val(CombodocDD.Text)
        mm = Val(CombodocMM.Text)
        yyyy = Val(CombodocYYYY.Text)
        dd1 = Val(CombodocDD.Text)
        mm1 = Val(CombofupMM.Text)
        yyyy1 = Val(ComboFUPyyyy.Text)
        Dim smode As String = ComboMode.Text
        ' Monthly sets NOMODAL and is given modevalue 1 later. Any other text, including an empty
        ' box, counts as a single premium and sets MODAL, which makes the method exit without a
        ' result.
        If smode = "Yearly" Then
            modevalue = 12
            mode = "Y"
        ElseIf smode = "Half Yearly" Then
            modevalue = 6
            mode = "H"
        Else
            Dim IS_QUATERLY As Boolean = (smode = "Quarterly")
            If Not IS_QUATERLY Then
                NOMODAL = (smode = "Monthly")
                If Not NOMODAL Then
                    MsgBox("It is a Single Premium POlicy.")
                    MODAL = True
                End If
            Else
                modevalue = 3
                mode = "Q"
            End If
        End If

        Do
            Do
                Do
                    ' These guards let a MOD6 or CalCompleted re-entry through, keep Monthly out
                    ' on the first pass and keep single-premium policies out.
                    If CalCompleted = True Or MOD6 = True Or NOMODAL = False Then
                        If CalCompleted = True Or MOD6 = True Or MODAL = False Then
                            If CalCompleted = True Or MOD6 = False Then
                                If CalCompleted = True Or MOD6 = False Then
                                    CalCompleted = False
                                    lateDays = 0
                                    premiumMonthsRemainingAfterYears = 0
                                    ' Same borrowing as in calLateFee: lateDays is the number of
                                    ' days past the due day, and premiumMonths is the number of
                                    ' whole months since the due month.
                                    Dim modealday As Integer = mm2 - 2
                                    If modealday <= 0 Then
                                        modealday = 0
                                    End If
                                    If dd2 >= dd1 Then
                                        lateDays = dd2 - dd1
                                    Else
                                        dd2 += refMonths(modealday)
                                        mm2 -= 1
                                        lateDays = dd2 - dd1
                                    End If
                                    If mm2 >= mm1 Then
                                        premiumMonthsRemainingAfterYears = mm2 - mm1
                                    Else
                                        mm2 += 12
                                        yyyy2 -= 1
                                        premiumMonthsRemainingAfterYears = mm2 - mm1
                                    End If

                                    premiumMonths = ((yyyy2 - yyyy1) * 12 + premiumMonthsRemainingAfterYears)
                                End If
                            End If
                            ' Up to 60 months proceeds. Beyond that, the policy is reported lapsed
                            ' and both LateFee6CalculatedBit and NoCalToBeDone are set.
                            If MOD6 = True Or premiumMonths <= 60 Then
                                If MOD6 = False Then
                                    If MOD6 = False Then
                                        ' The lateness rules below apply to every mode except
                                        ' Monthly (first letter M).
                                        If Mid(ComboMode.Text, 1, 1) <> "M" Then
                                            If premiumMonths >= 1 Then
                                                ' Exactly one month and zero days is the first due
                                                ' date itself; the closing loop reports it as grace.
                                                FirstDue = ((premiumMonths = 1) And (lateDays = 0))
                                                If Not FirstDue Then
                                                    If Mid(ComboMode.Text, 1, 1) = ("Y") Or Mid(ComboMode.Text, 1, 1) = ("H") Then
                                                        ' Yearly and half-yearly: 15 or more days past the
                                                        ' due day sets YHLate, which later adds one month.
                                                        ' Fewer days go straight to the calculation with the
                                                        ' months as counted.
                                                        If lateDays >= 15 Then
                                                            YHLate = (lateDays > 14)
                                                        Else
                                                            LateFee6CalculatedBit = True
                                                            premiumMonths = premiumMonths + 0
                                                            MOD6 = True
                                                        End If
                                                    End If
                                                    If Not YHLate Then
                                                        If MOD6 = False Then
                                                            ' Quarterly: within two months, more than 14 days
                                                            ' sets QLate, which later adds one month. After two
                                                            ' months, any extra day adds one month directly.
                                                            If Mid(ComboMode.Text, 1, 1) = ("Q") Then
                                                                If premiumMonths <= 2 Then
                                                                    QLate = (lateDays > 14)
                                                                Else
                                                                    LateFee6CalculatedBit = True
                                                                    If lateDays > 0 Then
                                                                        premiumMonths = premiumMonths + 1
                                                                    End If
                                                                    MOD6 = True
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            Else
                                                ' Less than one whole month means the grace period:
                                                ' one premium is due and no fee. MODAL blocks the
                                                ' calculation that follows.
                                                MsgBox("Policy in grace period", MsgBoxStyle.OkOnly)
                                                LateFee6CalculatedBit = True
                                                GracePeriodBit = True
                                                txtPremiumCount.Text = 1
                                                txtosPremiumAmount.Text = AmtPaidPerPremium
                                                txtLateFee.Text = ""
                                                txtTotalDues.Text = AmtPaidPerPremium
                                                MODAL = True
                                            End If
                                        End If
                                    End If
                                End If

                                ' The calculation runs only when no late flag is still pending and
                                ' no grace case was shown. MOD6 is cleared, so the outer loops end
                                ' after it.
                                If QLate = False Then
                                    If YHLate = False Then
                                        If FirstDue = False Then
                                            If MOD6 = True Or MODAL = False Then
                                                If MOD6 = False Then
                                                    If Mid(ComboMode.Text, 1, 1) = ("M") Then
                                                        If lateDays > 0 Then
                                                            premiumMonths = premiumMonths + 0
                                                        End If
                                                    End If
                                                End If
                                                MOD6 = False
                                                ' Premiums outstanding = months divided by the mode
                                                ' length, rounded up. For example, 5 months
                                                ' quarterly gives Int(5/3) = 1 with remainder 2, so
                                                ' 2.
                                                Dim remainderpremiumMonths As Integer = premiumMonths Mod modevalue
                                                Dim premiumYears As Integer = CInt(Int(premiumMonths / modevalue))
                                                If remainderpremiumMonths > 0 Then
                                                    premiumYears = premiumYears + 1
                                                Else
                                                    premiumYears = premiumYears + 0
                                                End If
                                                ' Six months or more leaves LateFee6CalculatedBit
                                                ' false and writes nothing, handing the case over to
                                                ' calLateFee.
                                                If premiumMonths >= 6 Then
                                                    LateFee6CalculatedBit = (premiumMonths < 6)
                                                Else
                                                    LateFee6CalculatedBit = True
                                                    Dim lateDaysBYProduct As Integer = 0
                                                    Dim lateDaysBYReminder As Integer = 0
                                                    Dim lateDaysInterestAmount As Double = 0.0
                                                    Dim modeProductInterest As Double = 0.0
                                                    Dim totalInterest As Double = 0.0
                                                    Dim Startloop As Object = 0
                                                    Dim remainingDayLimit As Object = premiumMonths
                                                    Dim totalLateInterest As Double = 0.0
                                                    Dim totalFeeForTheYear As Double = AmtPaidPerPremium
                                                    ' Each outstanding premium earns rate/12 per cent of
                                                    ' the premium per month for the months since it fell
                                                    ' due. The first pass covers all premiumMonths and
                                                    ' each later pass modevalue fewer, until the
                                                    ' remainder is no more than modevalue. The base
                                                    ' grows, by six months' interest, only after six
                                                    ' months within one pass. For example, quarterly, 5
                                                    ' months, premium 1000, rate 9.5: 5 × 7.92 + 2 ×
                                                    ' 7.92 = 55.42.
                                                    Do While Startloop < remainingDayLimit
                                                        Do While lateDaysBYProduct < premiumMonths
                                                            lateDaysBYProduct += 1
                                                            lateDaysBYReminder += 1
                                                            ' Reads the rate back from txtIntRate, so the box
                                                            ' must be set above.
                                                            modeProductInterest = totalFeeForTheYear * Val(txtIntRate.Text) / 1200.0
                                                            lateDaysInterestAmount = lateDaysInterestAmount + modeProductInterest
                                                            totalInterest = totalInterest + modeProductInterest
                                                            If lateDaysBYReminder = 6 Then
                                                                totalFeeForTheYear = totalFeeForTheYear + lateDaysInterestAmount
                                                                lateDaysInterestAmount = 0.0
                                                                lateDaysBYReminder = 0
                                                            End If
                                                        Loop

                                                        totalLateInterest = totalLateInterest + totalInterest
                                                        totalInterest = 0.0
                                                        lateDaysBYProduct = 0
                                                        Startloop = 0
                                                        ' premiumMonths is reused as the length of the next
                                                        ' pass; premiumYears was already computed from the
                                                        ' original value.
                                                        If remainingDayLimit <= modevalue Then
                                                            remainingDayLimit = 0
                                                        Else
                                                            remainingDayLimit -= modevalue
                                                            premiumMonths = remainingDayLimit
                                                            totalFeeForTheYear = AmtPaidPerPremium
                                                            lateDaysBYReminder = 0
                                                            lateDaysInterestAmount = 0.0
                                                        End If
                                                    Loop

                                                    ' Shows the premium count, their amount, the fee
                                                    ' rounded up to tenths by RoundThePaises (55.42
                                                    ' becomes 55.50) and the total dues, which add the
                                                    ' fee rounded to whole units.
                                                    If round2 = 0 Then
                                                        txtPremiumCount.Text = premiumYears
                                                        txtosPremiumAmount.Text = premiumYears * AmtPaidPerPremium
                                                        txtLateFee.Text = Math.Round(totalLateInterest, 2)
                                                        RoundThePaises(Val(txtLateFee.Text))
                                                        txtLateFee.Text = Math.Round(LateFee, 2)
                                                        txtTotalDues.Text = Math.Round(Math.Round(Val(txtLateFee.Text)) + Val(txtosPremiumAmount.Text), 0)
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                MsgBox("Policy lapsed for more than 5 years", MsgBoxStyle.OkOnly)
                                LateFee6CalculatedBit = True
                                NoCalToBeDone = True
                            End If
                        End If
                    End If
                    ' This Exit Do, and the one after the loop, unwind to the outermost loop,
                    ' whose tail adds one month for QLate and repeats with MOD6 set.
                    If QLate Then Exit Do

                    ' Closing control for the middle loop. Outside Monthly the method exits.
                    ' Monthly's first pass sets modevalue to 1 and mode to M and repeats with
                    ' CalCompleted. A first-due case shows grace, one premium and no fee, then
                    ' exits.
                    If Not YHLate Then
                        Do
                            If FirstDue = False Then
                                If NOMODAL = False Then
                                    MODAL = False
                                    Exit Sub
                                End If

                                NOMODAL = False
                                modevalue = 1
                                mode = "M"
                                CalCompleted = True
                            End If

                            If CalCompleted Then Exit Do
                            FirstDue = False
                            MsgBox("Policy in grace period", MsgBoxStyle.OkOnly)
                            LateFee6CalculatedBit = True
                            GracePeriodBit = True
                            txtPremiumCount.Text = 1
                            txtosPremiumAmount.Text = AmtPaidPerPremium
                            txtLateFee.Text = ""
                            txtTotalDues.Text = AmtPaidPerPremium
                        Loop
                    End If
                Loop While CalCompleted
                If QLate Then Exit Do

                ' For YHLate, counts one more month and repeats with MOD6 set, which skips
                ' recomputing the elapsed time and reapplying the mode rules.
                YHLate = False
                LateFee6CalculatedBit = True
                premiumMonths = premiumMonths + 1
                MOD6 = True
            Loop While MOD6

            ' For QLate, counts one more month and repeats with MOD6 set, in the same way as the
            ' half-yearly and yearly case.
            QLate = False
            LateFee6CalculatedBit = True
            premiumMonths = premiumMonths + 1
            MOD6 = True
        Loop While MOD6
    End Sub
    ''' <summary>
    ''' Empties the date, mode, premium, rate, late-fee and count boxes, today's date boxes and the
    ''' policy box.
    ''' </summary>
    Private Sub Clear()
        CombodocDD.Text = ""
        CombodocMM.Text = ""
        CombodocYYYY.Text = ""
        ComboFUPdd.Text = ""
        CombofupMM.Text = ""
        ComboFUPyyyy.Text = ""
        ComboMode.Text = ""
        txtIntRate.Text = ""
        txtLateFee.Text = ""
        txtPremium.Text = ""
        txtPremiumCount.Text = ""
        ThisdayDD.Text = ""
        ThisdayMM.Text = ""
        ThisdayYYYY.Text = ""
        cmb_policy.Text = ""
    End Sub
    ''' <summary>
    ''' Enter moves focus along a fixed order of input boxes chosen by the sender's Name, and
    ''' e.Handled stops the key from reaching the control. The Handles clause attaches only
    ''' cmb_ccode; the other branches apply to any control also routed to this handler.
    ''' </summary>
    Private Sub cmb_ccode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_ccode.KeyPress
        If e.KeyChar = Chr(13) Then
            If sender.name = "cmb_ccode" Then
                cmb_policy.Focus()
                e.Handled = True
            ElseIf sender.name = "cmb_policy" Then
                CombodocDD.Focus()
                e.Handled = True
            ElseIf sender.name = "CombodocDD" Then
                CombodocMM.Focus()
                e.Handled = True
            ElseIf sender.name = "CombodocMM" Then
                CombodocYYYY.Focus()
                e.Handled = True
            ElseIf sender.name = "CombodocYYYY" Then
                ComboMode.Focus()
                e.Handled = True
            ElseIf sender.name = "ComboMode" Then
                txtPremium.Focus()
                e.Handled = True
            ElseIf sender.name = "txtPremium" Then
                ComboFUPdd.Focus()
                e.Handled = True
            ElseIf sender.name = "ComboFUPdd" Then
                CombofupMM.Focus()
                e.Handled = True
            ElseIf sender.name = "CombofupMM" Then
                ComboFUPyyyy.Focus()
                e.Handled = True
            ElseIf sender.name = "ComboFUPyyyy" Then
                ThisdayDD.Focus()
                e.Handled = True
            ElseIf sender.name = "ThisdayDD" Then
                ThisdayMM.Focus()
                e.Handled = True
            ElseIf sender.name = "ThisdayMM" Then
                ThisdayYYYY.Focus()
                e.Handled = True
            ElseIf sender.name = "ThisdayYYYY" Then
                e.Handled = True
            ElseIf sender.name = "ddvalid" Then
                e.Handled = True
            ElseIf sender.name = "mmvalid" Then
                e.Handled = True
            ElseIf sender.name = "yyvalid" Then
                btnCal.Focus()
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing a customer reloads cmb_policy with that customer's policies.
    ''' </summary>
    Private Sub cmb_ccode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_ccode.SelectedIndexChanged
        round2 = 0
        FILLAGET(cmb_ccode.Text)
    End Sub

    ''' <summary>
    ''' Loads the selected policy's details only when a customer is chosen.
    ''' </summary>
    Private Sub cmb_policy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_policy.SelectedIndexChanged
        round2 = 0
        If Not cmb_ccode.Text = "" Then
            Call FillData(cmb_ccode.Text, cmb_policy.Text)
        End If
    End Sub
    Private Sub convertIrateQ()
        Dim result, rate, x As Double
        rate = 0.06
        x = 0.0972
        result = 0.0
        Do While result < x
            result = ((1.0 + rate / 4) ^ 4) - 1.0
            rate = rate + 0.00000001
        Loop
        rate = rate / 4
        result = 0.0
        Dim i As Integer = 2
        Do Until i <= 0
            result = result + (1752 * (1.02347 ^ i))
            i = i - 1
        Loop
        MsgBox(result)
    End Sub
    ''' <summary>
    ''' Lists the policy numbers of the named customer in cmb_policy. Any exception is caught and
    ''' ignored, leaving the list with whatever items were added before it.
    ''' </summary>
    Private Sub FILLAGET(ByVal CCODE As String)
        Dim cnAG As OleDbConnection
        Dim da As OleDbCommand
        Dim DR As OleDbDataReader
        Try
            Dim k As String = "SELECT PMPolicyNumber, PMPlancode FROM PolicyMaster where PMCustomerName=?"
            cnAG = New OleDbConnection(m.strConnAgent)
            cmb_policy.Items.Clear()
            If cnAG.State = ConnectionState.Open Then cnAG.Close()
            cnAG.Open()
            da = New OleDbCommand(k, cnAG)
            ' OleDb parameters are positional, so this single value binds the one ? in the query.
            da.Parameters.AddWithValue("?", CCODE)
            DR = da.ExecuteReader
            While DR.Read
                ' Policies whose plan code is in this fixed list are left out.
                If Not (DR.Item("pmplancode") = "140" Or DR.Item("pmplancode") = "172" Or DR.Item("pmplancode") = "173" Or DR.Item("pmplancode") = "180" Or DR.Item("pmplancode") = "181" Or DR.Item("pmplancode") = "187" Or DR.Item("pmplancode") = "188" Or DR.Item("pmplancode") = "191" Or DR.Item("pmplancode") = "193" Or DR.Item("pmplancode") = "194" Or DR.Item("pmplancode") = "197" Or DR.Item("pmplancode") = "801" Or DR.Item("pmplancode") = "802" Or DR.Item("pmplancode") = "803" Or DR.Item("pmplancode") = "811" Or DR.Item("pmplancode") = "901" _
                Or DR.Item("pmplancode") = "902") Then
                    cmb_policy.Items.Add(DR.Item(("PMPolicyNumber")))
                End If
            End While
            DR.Close()
            da.Dispose()
            cnAG.Close()
        Catch exp As Exception
        End Try
    End Sub

    Private Sub FILLCODE()
        Dim cnAG As OleDbConnection
        Dim da As OleDbCommand
        Dim DR As OleDbDataReader
        Try
            ' Lists every customer name from CUSTOMERMASTER in cmb_ccode; exceptions are caught
            ' and ignored.
            Dim k As String = "SELECT CustomerName FROM CUSTOMERMASTER"
            cnAG = New OleDbConnection(m.strConnAgent)
            If cnAG.State = ConnectionState.Open Then cnAG.Close()
            cmb_ccode.Items.Clear()
            cnAG.Open()
            da = New OleDbCommand(k, cnAG)
            DR = da.ExecuteReader
            While DR.Read
                cmb_ccode.Items.Add(DR.Item(("CustomerName")))
            End While
            DR.Close()
            da.Dispose()
            cnAG.Close()
        Catch exp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the first row for the policy number into the form, then sets the rate band and
    ''' today's date. If no row matches, reading the first column throws, and the empty Catch leaves
    ''' the form as it was.
    ''' </summary>
    Private Sub FillData(ByVal cname As String, ByVal policy As String)
        Dim cnag As OleDbConnection
        Dim da As OleDbCommand
        Dim dr As OleDbDataReader
        Dim x As String = ""
        Try
            x = "select PMPlanCode,PMPolicyTerm,PMPremiumTerm,PMPlancode,PMDOCDD,PMDOCMM,PMDOCYYYY,PMtotalModalpremium,PMfupMM,PMfupYYYY,PMMode from policymaster where PMPolicyNumber=?"
            cnag = New OleDbConnection(m.strConnAgent)
            If cnag.State = ConnectionState.Closed Then cnag.Open()
            da = New OleDbCommand(x, cnag)
            da.Parameters.AddWithValue("?", policy)
            dr = da.ExecuteReader
            dr.Read()
            ComboMode.Text = dr.Item("PMMode").ToString
            CombodocDD.Text = dr.Item("PMDOCDD").ToString
            CombodocMM.Text = dr.Item("PMDOCMM").ToString
            CombodocYYYY.Text = dr.Item("PMDOCYYYY").ToString
            txtPremium.Text = dr.Item("PMtotalModalpremium").ToString
            ' PMDOCDD fills both the commencement day and the due day.
            ComboFUPdd.Text = dr.Item("PMDOCDD").ToString
            CombofupMM.Text = dr.Item("PMfupMM").ToString
            ComboFUPyyyy.Text = dr.Item("PMfupYYYY").ToString

            pmPLANCODE.Text = dr.Item("PMPlanCode").ToString
            TextBox2.Text = dr.Item("PMPolicyTerm").ToString
            TextBox3.Text = dr.Item("PMPremiumTerm").ToString
            da.Dispose()
            da = Nothing
            cnag.Close()
            cnag.Dispose()
            cnag = Nothing

            ' Same two-digit padding as btnCal_Click, so the date-text comparison below follows
            ' date order.
            If CombodocMM.Text.Length < 2 Then
                CombodocMM.Text = "0" & CombodocMM.Text
            End If

            If CombodocDD.Text.Length < 2 Then
                CombodocDD.Text = "0" & CombodocDD.Text
            End If
            ' Same three rate bands as btnCal_Click.
            If CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text < "19720915" Then
                intrate = 6
            Else
                If Not (CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text > "19720914" And CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text <= "19861231") Then
                    intrate = 9.5
                Else
                    intrate = 7.5
                End If
            End If
            txtIntRate.Text = intrate
            ThisdayDD.Text = Today.Day
            ThisdayMM.Text = Today.Month
            ThisdayYYYY.Text = Today.Year
        Catch exp As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the factor from the first latefeetable row matching the mode letter, the rate and
    ''' the count, or 0 when no row matches. Parameters are added in the order of the ? marks, as
    ''' OleDb requires. With no As clause the result is returned as Object, and any database
    ''' exception reaches the caller.
    ''' </summary>
    Private Function findInterestFactor(ByVal mode As String, ByVal PremiumsCount As Integer, ByVal xintrate As Double)

        Dim S As String
        Dim result As Double = 0.0
        Dim DR As OleDbDataReader
        Dim cnAG As OleDbConnection
        Dim da As OleDbCommand
        S = "select factor from latefeetable where mode=? and rate = ? and count=?"
        cnAG = New OleDbConnection(m.strConnAgent)
        If cnAG.State = ConnectionState.Closed Then cnAG.Open()
        da = New OleDbCommand(S, cnAG)
        da.Parameters.AddWithValue("?", mode)
        da.Parameters.AddWithValue("?", xintrate)
        da.Parameters.AddWithValue("?", PremiumsCount)
        DR = da.ExecuteReader
        DR.Read()
        If DR.HasRows Then
            result = DR.Item("factor")
        End If
        da.Dispose()
        da = Nothing
        cnAG.Close()
        cnAG.Dispose()
        cnAG = Nothing
        Return result
    End Function

    Private Sub LB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB.SelectedIndexChanged
        Dim dr As OleDbDataReader

        ' The first nine characters of the "number - name" entry are taken as the policy number.
        ' Assigning txtPolNo.Text raises txtPolNo_TextChanged, which rebuilds and shows LB, so LB
        ' is hidden again at the end.
        txtPolNo.Text = Mid(LB.SelectedItem, 1, 9)
        Dim k As String = "select * from policymaster where pmpolicynumber=?"
        Dim cnAG As New OleDbConnection(m.strConnAgent)
        cnAG.Open()
        Dim da As New OleDbCommand(k, cnAG)
        da.Parameters.AddWithValue("?", txtPolNo.Text)
        dr = da.ExecuteReader()
        dr.Read()

        CombodocDD.Text = dr.Item("pmdocdd")
        CombodocMM.Text = dr.Item("pmdocmm")
        CombodocYYYY.Text = dr.Item("pmdocyyyy")
        ComboMode.Text = dr.Item("pmmode")
        txtPremium.Text = dr.Item("pmtotalmodalPremium")
        ' The due day is copied from the commencement day, as in FillData.
        ComboFUPdd.Text = CombodocDD.Text
        CombofupMM.Text = dr.Item("pmfupmm")
        ComboFUPyyyy.Text = dr.Item("pmfupyyyy")

        If CombodocMM.Text.Length < 2 Then
            CombodocMM.Text = "0" & CombodocMM.Text
        End If

        If CombodocDD.Text.Length < 2 Then
            CombodocDD.Text = "0" & CombodocDD.Text
        End If

        ' Same three rate bands as btnCal_Click, after the same padding.
        If CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text < "19720915" Then
            intrate = 6
        Else
            If Not (CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text > "19720914" And CombodocYYYY.Text + CombodocMM.Text + CombodocDD.Text <= "19861231") Then
                intrate = 9.5
            Else
                intrate = 7.5
            End If
        End If

        txtIntRate.Text = intrate
        ThisdayDD.Text = Today.Day
        ThisdayMM.Text = Today.Month
        ThisdayYYYY.Text = Today.Year
        cnAG.Close()
        LB.Visible = False
    End Sub
    ''' <summary>
    ''' Rounds the hundredths up to the next multiple of ten and stores the result in LateFee. For
    ''' example, 55.42 gives 5542, which splits into 5500 and 42; 42 has remainder 2, so it becomes
    ''' 50, giving 55.50. A value already at a multiple of ten hundredths, such as 12.30, is
    ''' unchanged.
    ''' </summary>
    Private Sub RoundThePaises(ByVal LateFeeAmount)
        Dim tempamount As Double = LateFeeAmount * 100
        Dim tempamount2 As Double = tempamount Mod 100

        tempamount = tempamount - (tempamount Mod 100)
        tempamount = tempamount / 100

        If tempamount2 Mod 10 > 0 Then
            tempamount2 = tempamount2 - (tempamount2 Mod 10) + 10
            tempamount2 = tempamount2 / 100
        Else
            tempamount2 = tempamount2 / 100
        End If
        LateFee = tempamount + tempamount2
    End Sub

    ''' <summary>
    ''' Shows LB and fills it with "number - name" entries for policies whose number starts with the
    ''' typed text. The prefix length is placed into the SQL as a number, and the typed text is
    ''' bound as the parameter.
    ''' </summary>
    Private Sub txtPolNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPolNo.TextChanged
        LB.Visible = True
        LB.Items.Clear()
        Dim PNL As Integer = 0
        PNL = Len(txtPolNo.Text)
        If PNL > 0 Then
            Dim STR As String = "select pmpolicynumber, pmcustomername from policymaster where mid(pmpolicynumber,1," & PNL & ")=? order by pmpolicynumber"
            Dim cnAG As New OleDbConnection(m.strConnAgent)
            cnAG.Open()
            Dim da As New OleDbCommand(STR, cnAG)
            da.Parameters.AddWithValue("?", txtPolNo.Text)
            Dim DR As OleDbDataReader = da.ExecuteReader()
            Do While DR.Read
                If Not (DR.Item("pmplancode") = "140" Or DR.Item("pmplancode") = "172" Or DR.Item("pmplancode") = "173" Or DR.Item("pmplancode") = "180" Or DR.Item("pmplancode") = "181" Or DR.Item("pmplancode") = "187" Or DR.Item("pmplancode") = "188" Or DR.Item("pmplancode") = "191" Or DR.Item("pmplancode") = "193" Or DR.Item("pmplancode") = "194" Or DR.Item("pmplancode") = "197" Or DR.Item("pmplancode") = "801" Or DR.Item("pmplancode") = "802" Or DR.Item("pmplancode") = "803" Or DR.Item("pmplancode") = "811" Or DR.Item("pmplancode") = "901" Or DR.Item("pmplancode") = "902") Then
                    LB.Items.Add(DR.Item("PmPolicynumber") & " - " & DR.Item("pmcustomername"))
                End If
            Loop
            cnAG.Close()
        End If
    End Sub

    ''' <summary>
    ''' Alternative calculation through PerFectNew.Module12.NEWLATEFEE. It requires the plan code
    ''' and every commencement and due field to be non-empty and not "0", formats today and the due
    ''' date as dd/mm/yyyy, and shows the values left in ValidUpto, premiumcount, lfee and
    ''' TotalDues.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If pmPLANCODE.Text = "" Or CombodocDD.Text = "" Or CombodocMM.Text = "" Or _
          CombodocYYYY.Text = "" Or ComboFUPdd.Text = "" Or CombofupMM.Text = "" Or _
          ComboFUPyyyy.Text = "" Then
            Exit Sub
        End If

        If pmPLANCODE.Text = "" Or CombodocDD.Text = "0" Or CombodocMM.Text = "0" Or _
         CombodocYYYY.Text = "0" Or ComboFUPdd.Text = "0" Or CombofupMM.Text = "0" Or _
         ComboFUPyyyy.Text = "0" Then
            Exit Sub
        End If

        ' Any runtime error from here on jumps to end1 and skips the rest.
        On Error GoTo end1
        Dim lfee, ValidUpto, ldueday, ldueMM, ldueYYYY As String
        Dim premiumcount As String
        Dim TotalDues As String
        Dim duesuptoday As String
        Dim sdd_, smm_, sddt As String

        ValidUpto = ""
        premiumcount = ""
        lfee = ""
        TotalDues = ""
        ' Day and month are padded to two digits; the year is used as typed.
        ldueday = ComboFUPdd.Text
        ldueMM = CombofupMM.Text
        If ldueday.Length = 1 Then
            ldueday = "0" & ldueday
        End If

        If ldueMM.Length = 1 Then
            ldueMM = "0" & ldueMM
        End If

        sdd_ = ThisdayDD.Text
        smm_ = ThisdayMM.Text
        If sdd_.Length = 1 Then
            sdd_ = "0" & sdd_
        End If

        If smm_.Length = 1 Then
            smm_ = "0" & smm_
        End If

        ' sddt holds today's date and duesuptoday the due date, both as dd/mm/yyyy.
        sddt = sdd_ & "/" & smm_ & "/" & ThisdayYYYY.Text
        ldueYYYY = ComboFUPyyyy.Text
        duesuptoday = ldueday & "/" & ldueMM & "/" & ldueYYYY

        PerFectNew.Module12.NEWLATEFEE(pmPLANCODE.Text, txtIntRate.Text, ComboMode.Text, sddt, duesuptoday, txtPremium.Text, ValidUpto, premiumcount, lfee, TotalDues)

        txtPremiumCount.Text = premiumcount
        ' The outstanding premium amount is derived as total dues minus the late fee.
        txtosPremiumAmount.Text = Val(TotalDues) - Val(lfee)
        txtLateFee.Text = lfee
        txtTotalDues.Text = TotalDues
        txtValidUpto.Text = ValidUpto

end1:

    End Sub

End Class
