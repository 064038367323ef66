' Windows form that works out the arrears on a policy: how many premiums are unpaid, their amount,
' a late fee and the total due. It uses the DOC, the FUP date, the mode and the premium. Policy
' details reach the form through the customer and policy combos, through the LB list that
' txtPolNo_TextChanged fills, or through the search grid panel, and each of these paths also sets
' the rate band from the DOC. btnCal first runs calLateFeeWithin6Months, which settles the grace,
' under-6-month and over-60-month cases itself and reports this in LateFee6CalculatedBit; only
' when that flag stays False does btnCal go on to calLateFee, which prices longer arrears with a
' factor from findInterestFactor. Both calculators share the class fields mode, modevalue, LateFee
' and the status flags, and both re-enter their loops with one-month values after a first pass
' finds Monthly mode. Button1 offers a separate manual calculation through
' PerFectNew.Module12.NEWLATEFEE.
Imports System.Data.OleDb

Public Class LFC

    ''' <summary>
    ''' Rate band (6, 7.5 or 9.5) last worked out from the DOC combos by btnCal, FillData,
    ''' LB_SelectedIndexChanged or AllDetails. btnCal passes it to calLateFee as xirate, while
    ''' calLateFeeWithin6Months and calLateFee each work out their own copy of the band from the
    ''' combos.
    ''' </summary>
    Dim intrate As Double

    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btn_print_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Calculate button. It runs the short-arrear calculator first. If that left
    ''' LateFee6CalculatedBit False, it validates the inputs, maps the mode and calls calLateFee.
    ''' The outer Do runs a second time only for Monthly mode, with NewRevScenario set so that
    ''' validation is skipped and the one-month values are used.
    ''' </summary>
    Private Sub btnCal_Click(sender As Object, e As EventArgs) Handles btnCal.Click
        Dim NewRevScenario As Boolean = False
        Dim GotPolCode As Boolean = False
        Dim GotMode As Boolean = False
        Dim Test As Boolean = False
        Dim GotEverything As Boolean = False
        ' Must run before the loop: it sets LateFee6CalculatedBit, which decides below whether
        ' calLateFee is needed, and it fills the result boxes itself for the grace and
        ' under-6-month cases.
        calLateFeeWithin6Months()
        ' Local variable that hides the class field of the same name inside this Sub, so the
        ' assignments below never reach the field that both calculators use. The field mode has no
        ' local twin and is written directly here.
        Dim modevalue As Integer
        Dim xpresentDD, xpresentMM, xpresentYYYY As Integer
        Dim xThisdayDD, xThisdayMM, xThisdayYYYY As Integer
        Dim xdocDD, xfupMM, xfupYYYY As Integer
        Dim xirate As Double
        Dim xmodevalue As Integer
        Dim xpremium As Double
        Dim xmode As String
        Do
            ' Entered on the first pass only when calLateFeeWithin6Months did not settle the case,
            ' and on the Monthly second pass because NewRevScenario is True. When the flag is True
            ' on the first pass, the loop below just leaves the Sub and the short-arrear results
            ' stay on screen.
            If NewRevScenario = True OrElse LateFee6CalculatedBit = False Then
                If NewRevScenario = False Then
                    ' Earlier results are cleared so that a case ending in a prompt shows empty
                    ' boxes.
                    txtLateFee.Text = ""
                    txtPremiumCount.Text = ""
                    txtosPremiumAmount.Text = ""
                    txtTotalDues.Text = ""
                    xpresentDD = Val(CombodocDD.Text)
                    xpresentMM = Val(CombodocMM.Text)
                    xpresentYYYY = Val(CombodocYYYY.Text)
                    xmode = 0
                    xmodevalue = 0
                    xirate = 0
                    xdocDD = 0
                    xfupMM = 0
                    xfupYYYY = 0
                    xThisdayDD = 0
                    xThisdayMM = 0
                    xThisdayYYYY = 0
                    xpremium = 0
                    Dim days(11) As Integer
                    days(0) = 31
                    days(1) = 28
                    days(2) = 31
                    days(3) = 30
                    days(4) = 31
                    days(5) = 30
                    days(6) = 31
                    days(7) = 31
                    days(8) = 30
                    days(9) = 31
                    days(10) = 30
                    days(11) = 31
                    ' revdays and days are one array, so the leap-year change also alters days.
                    ' February gets 29 days whenever Now.Year is divisible by 4.
                    Dim revdays() As Integer = days
                    If Now.Year Mod 4 = 0 Then
                        revdays(1) = 29
                    End If

                    ' Month and day are padded to two digits so the YYYYMMDD text compares
                    ' correctly as a string. For DOC 1/5/1986, the unpadded "198651" sorts after
                    ' "19861231" (5 beats 1 at the fifth character) and would land in the 9.5
                    ' band, while the padded "19860501" lands in the 7.5 band.
                    If CombodocMM.Text.Length < 2 Then
                        CombodocMM.Text = "0" & CombodocMM.Text
                    End If
                    If CombodocDD.Text.Length < 2 Then
                        CombodocDD.Text = "0" & CombodocDD.Text
                    End If
                    xpresentDD = Val(CombodocDD.Text)
                    xpresentMM = Val(CombodocMM.Text)
                    xpresentYYYY = Val(CombodocYYYY.Text)
                    ' String comparison of the YYYYMMDD text. Anything below "19720915" gives 6.
                    ' Otherwise the first half of the Not test is always true, so the test reduces
                    ' to the text being above "19861231", which gives 9.5; text from "19720915" up
                    ' to "19861231" gives 7.5. For example, "19900310" gives 9.5.
                    If CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text < "19720915" Then
                        intrate = 6
                    Else
                        If Not (CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text > "19720914" And CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text <= "19861231") Then
                            intrate = 9.5
                        Else
                            intrate = 7.5
                        End If
                    End If
                    xirate = intrate
                    Me.txtIntRate.Text = intrate.ToString
                    ' Customer and policy are checked only when CBNOMASTER is ticked and a policy
                    ' number is typed. A missing choice shows a prompt and sets GotEverything,
                    ' which blocks the calculation below.
                    If CBNOMASTER.Checked = True And txtPolNo.Text <> "" Then
                        If cmb_ccode.Text = "" Then
                            MsgBox("Please Select Customer Name.", MsgBoxStyle.Information)
                            cmb_ccode.Focus()
                            GotEverything = True
                        Else
                            If cmb_policy.Text <> "" Then
                                ' GotMode becomes True when the mode box is empty. That skips the
                                ' calculation block and makes the post-loop code show "Please
                                ' select the Mode." before leaving.
                                GotMode = ComboMode.Text = ""
                            Else
                                MsgBox("Please Select Policy No.", MsgBoxStyle.Information)
                                cmb_policy.Focus()
                                GotEverything = True
                            End If
                        End If
                    End If
                End If
                ' Passes when the mode is filled and no validation step set GotEverything, or on
                ' the Monthly second pass.
                If NewRevScenario = True OrElse GotMode = False Then
                    If NewRevScenario = True OrElse GotEverything = False Then
                        If NewRevScenario = True OrElse GotEverything = False Then
                            If NewRevScenario = False Then
                                modevalue = 0
                            End If

                            ' Mode and premium are required on the first pass; if either is
                            ' missing, a prompt is shown and nothing is calculated.
                            If NewRevScenario = False And ComboMode.Text = "" Then
                                MsgBox("Please select the mode")
                                ComboMode.Focus()
                            ElseIf NewRevScenario = False AndAlso txtPremium.Text = "" Then
                                MsgBox("Please Fill in the Premium Amount")
                                txtPremium.Focus()
                            Else
                                'calculate mode dependent values.
                                If NewRevScenario = False Then
                                    ' Maps the mode text to months per premium in the local
                                    ' modevalue and a one-letter code in the field mode. Monthly
                                    ' only sets Test here, and its values 1 and M are set after
                                    ' the loop for the second pass. Any other text is treated as
                                    ' single premium and blocks the calculation through
                                    ' GotEverything.
                                    If ComboMode.Text = "Yearly" Then
                                        modevalue = 12
                                        mode = "Y"
                                    ElseIf ComboMode.Text = "Half Yearly" Then
                                        modevalue = 6
                                        mode = "H"
                                    ElseIf ComboMode.Text <> "Quarterly" Then
                                        Test = ComboMode.Text = "Monthly"
                                        If Test = False Then
                                            MsgBox("It is a Single Premium POlicy.")
                                            GotEverything = True
                                        End If
                                    Else
                                        modevalue = 3
                                        mode = "Q"
                                    End If
                                End If

                                MsgBox(intrate)
                                MsgBox(mode)

                                ' Runs for non-Monthly modes that passed validation, or on the
                                ' Monthly second pass. NewRevScenario is cleared at once, so the
                                ' outer loop ends after this pass unless the post-loop code raises
                                ' it again.
                                If NewRevScenario = True OrElse Test = False Then
                                    If NewRevScenario = True OrElse GotEverything = False Then
                                        NewRevScenario = False
                                        xmode = ComboMode.Text
                                        xmodevalue = modevalue
                                        ' The due day is taken from the DOC day; only the month
                                        ' and year come from the FUP combos.
                                        xdocDD = Val(CombodocDD.Text)
                                        xfupMM = Val(CombofupMM.Text)
                                        xfupYYYY = Val(ComboFUPyyyy.Text)
                                        ' The this-day boxes are reset to the real date before the
                                        ' calculation reads today's date.
                                        ThisdayDD.Text = Today.Day
                                        ThisdayMM.Text = Today.Month
                                        ThisdayYYYY.Text = Today.Year

                                        xThisdayDD = Val(Today.Day)
                                        xThisdayMM = Val(Today.Month)
                                        xThisdayYYYY = Val(Today.Year)
                                        Dim xToday, xfup As Integer
                                        xpremium = Val(txtPremium.Text)
                                        ' Dates become month counts (year × 12 + month) so they
                                        ' compare as single numbers. FUP 03/2024 gives 24291 and
                                        ' today 08/2024 gives 24296; an FUP count smaller than or
                                        ' equal to today's means at least one premium is due.
                                        xfup = xfupMM + (xfupYYYY * 12)
                                        xToday = xThisdayMM + (xThisdayYYYY * 12)
                                        If (xfup) <= xToday Then
                                            If xfup = xToday Then
                                                ' In the FUP month itself, a day before the FUP day
                                                ' counts as not yet due. GotPolCode then skips
                                                ' calLateFee, and the post-loop code shows "No
                                                ' Premium Due".
                                                GotPolCode = xThisdayDD < Val(ComboFUPdd.Text)
                                            End If
                                            If GotPolCode = False Then
                                                ' round2 is reset before pricing, as the combo
                                                ' handlers also do; calLateFeeWithin6Months writes
                                                ' its results only while round2 is 0.
                                                round2 = 0
                                                calLateFee(xpresentDD, xpresentMM, xpresentYYYY, xmode, xmodevalue, xfupMM, xfupYYYY, xThisdayDD, xThisdayMM, xThisdayYYYY, xirate, xpremium)

                                                ' calLateFee raises NoCalToBeDone for arrears over
                                                ' 60 months and GracePeriodBit for a policy in
                                                ' grace; at most one of them is cleared here after
                                                ' the call.
                                                If NoCalToBeDone = True Then
                                                    NoCalToBeDone = False
                                                Else
                                                    If GracePeriodBit = True Then
                                                        GracePeriodBit = False
                                                    End If
                                                End If
                                            End If
                                        Else
                                            MsgBox("No Premium Due", MsgBoxStyle.Information)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Post-processing loop. Whenever Test is False it leaves the Sub, first showing
            ' "Please select the Mode." if GotMode is set or "No Premium Due" if GotPolCode is
            ' set. For Monthly (Test True) it sets modevalue 1 and mode M, raises NewRevScenario
            ' and exits this Do so that the outer loop makes the second pass.
            Do
                If GotPolCode = False Then
                    If Test = False Then
                        Do
                            If GotMode = False Then
                                GotEverything = False
                                Exit Sub
                            Else
                                GotMode = False
                                MsgBox("Please select the Mode.", MsgBoxStyle.Information)
                                ComboMode.Focus()
                            End If
                        Loop
                    Else
                        Test = False
                        modevalue = 1
                        mode = "M"
                        NewRevScenario = True
                    End If
                End If
                If NewRevScenario = True Then
                    Exit Do
                End If
                ' Reached only when GotPolCode is True. The message is shown once, the flag is
                ' cleared, and the next turn of this Do leaves through the Exit Sub above.
                GotPolCode = False
                MsgBox("No Premium Due", MsgBoxStyle.Information)
            Loop
        Loop While NewRevScenario
    End Sub
    ''' <summary>
    ''' calLateFeeWithin6Months fills the result boxes only while round2 is 0; the customer and
    ''' policy handlers and btnCal set it to 0.
    ''' </summary>
    Dim round2, dd2, mm2, yyyy2 As Integer

    ''' <summary>
    ''' Months per premium (12, 6, 3 or 1) and the matching letter Y, H, Q or M. Both calculators
    ''' set these fields from the mode text and switch them to 1 and M for their Monthly pass;
    ''' calLateFee passes mode on to findInterestFactor.
    ''' </summary>
    Dim modevalue As Integer
    Dim mode As String
    ''' <summary>
    ''' Holds the result of RoundThePaises, which calLateFeeWithin6Months reads right after the
    ''' call.
    ''' </summary>
    Dim LateFee As Double
    ''' <summary>
    ''' LateFee6CalculatedBit tells btnCal whether calLateFeeWithin6Months already settled the case.
    ''' NoCalToBeDone marks arrears over 60 months, and GracePeriodBit marks a policy still within
    ''' its grace month. btnCal clears NoCalToBeDone or GracePeriodBit after calLateFee.
    ''' </summary>
    Dim NoCalToBeDone, GracePeriodBit, LateFee6CalculatedBit As Boolean
    ''' <summary>
    ''' Late fee from calLateFee's last run: the table-factor interest plus the part-period and day
    ''' interest, before rounding for display.
    ''' </summary>
    Private GrandTotalInterest As Double


#Region "Calculate late Fee Sub"

    ''' <summary>
    ''' Prices the arrears that calLateFeeWithin6Months left to it. The due date is the DOC day in
    ''' the FUP month and year, measured against the this-day values passed in. Non-Monthly modes
    ''' are priced on the first pass, and Monthly on a second pass with modevalue 1 and mode M.
    ''' Results go straight into the result boxes, and the late fee is also kept in
    ''' GrandTotalInterest.
    ''' </summary>
    Private Sub calLateFee(ByVal xcombodocDD As Object, ByVal xcombodocMM As Object, ByVal xcombodocYYYY As Object, _
                           ByVal xcomboMode As Object, ByVal xmodevalue As Object, ByVal xcomboFUPmm As Object, _
                           ByVal xcomboFUPyyyy As Object, ByVal xThisdayDD As Object, ByVal xThisdayMM As Object, _
                           ByVal xThisdayYYYY As Object, ByVal xirate As Object, ByVal xpremium As Object)


        Dim NewRevScenario As Boolean = False
        Dim GotMode As Boolean = False
        Dim WithinGrace As Boolean = False
        Dim SinglePremium As Boolean = False

        Dim days(11) As Integer
        Dim CalendarMMYYYY As Integer

        days(0) = 31
        days(1) = 28
        days(2) = 31
        days(3) = 30
        days(4) = 31
        days(5) = 30
        days(6) = 31
        days(7) = 31
        days(8) = 30
        days(9) = 31
        days(10) = 30
        days(11) = 31

        ' calDays is the same array as days, with index 0 for January. February gets 29 days
        ' whenever the current year is divisible by 4.
        Dim calDays() As Integer = days

        If Now.Year Mod 4 = 0 Then
            calDays(1) = 29
        End If
        Dim RevivalPremium As Double = xpremium
        ' Month counts for the FUP and for today, as in btnCal; an FUP count above today's means
        ' nothing is due yet.
        Dim FUPMMYYYY As Double = xcomboFUPyyyy * 12 + xcomboFUPmm

        Dim ThisdateMMYYYY As Double = xThisdayYYYY * 12 + xThisdayMM

        ' The due date uses the DOC day with the FUP month and year, so a policy started on the
        ' 20th falls due on the 20th of each due month.
        Dim premiumDueDD As Integer = xcombodocDD
        Dim premiumDueMM As Integer = xcomboFUPmm
        Dim premiumDueYYYY As Integer = xcomboFUPyyyy
        Dim PremiumStartDD As Integer = xcombodocDD
        Dim premiumstartMM As Integer = xcombodocMM
        Dim premiumstartYYYY As Integer = xcombodocYYYY
        PremiumStartDD.ToString()
        premiumstartMM.ToString()
        Dim RateOfInterest As Double = xpremium
        ' Working copies of today's date. The borrowing steps below change pDD, premiumMM and
        ' premiumYYYY, and the 60-month branch reloads them from the arguments.
        Dim pDD As Integer = xThisdayDD
        Dim premiumMM As Integer = xThisdayMM
        Dim premiumYYYY As Integer = xThisdayYYYY

        Do
            ' Entered when a premium is due, or on the Monthly second pass, which skips the grace
            ' test and the mode mapping.
            If NewRevScenario = True OrElse FUPMMYYYY <= ThisdateMMYYYY Then
                If NewRevScenario = False Then
                    If FUPMMYYYY = ThisdateMMYYYY Then
                        ' Within the FUP month, a day before the FUP day counts as still in grace
                        ' and skips the pricing.
                        WithinGrace = pDD < Val(ComboFUPdd.Text)
                    End If
                End If
                If NewRevScenario = True OrElse WithinGrace = False Then
                    If NewRevScenario = False Then
                        ' Sets the class fields modevalue and mode. Monthly sets GotMode, which
                        ' skips pricing on this pass and triggers the second pass at the bottom of
                        ' the loop; any other unrecognised text is single premium and is not
                        ' priced.
                        If xcomboMode = "Yearly" Then
                            modevalue = 12
                            mode = "Y"
                        ElseIf xcomboMode = "Half Yearly" Then
                            modevalue = 6
                            mode = "H"
                        ElseIf xcomboMode <> "Quarterly" Then
                            GotMode = xcomboMode = "Monthly"
                            If GotMode = False Then
                                MsgBox("It is a Single Premium POlicy.")
                                SinglePremium = True
                            End If
                        Else
                            modevalue = 3
                            mode = "Q"
                        End If
                    End If

                    If NewRevScenario = True OrElse GotMode = False Then
                        If NewRevScenario = True OrElse SinglePremium = False Then

                            Dim CalendarMM, newDD, newMM As Integer
                            Dim yy As Integer
                            ' Cleared so that the Loop While at the bottom ends after this pass
                            ' unless the Monthly branch sets it again.
                            NewRevScenario = False
                            newDD = 0
                            CalendarMM = 0
                            yy = 0
                            ' yy is the zero-based index of the previous month in calDays, so
                            ' today's month 8 gives 6, which is July. January's -1 is clamped to
                            ' 0; January and December both have 31 days, so the borrowed length is
                            ' the same.
                            yy = premiumMM - 2

                            If yy <= 0 Then
                                yy = 0
                            End If
                            ' Days past the due day. When today's day is earlier, the previous
                            ' month's length is borrowed: with due day 20 and today 10 August, pDD
                            ' becomes 10 + 31 = 41, premiumMM becomes 7 and newDD is 21.
                            If pDD = premiumDueDD Then
                                newDD = 0
                            ElseIf pDD > premiumDueDD Then
                                newDD = pDD - premiumDueDD
                            Else
                                pDD = pDD + calDays(yy)
                                premiumMM = premiumMM - 1
                                newDD = pDD - premiumDueDD
                            End If
                            ' Months past the FUP month, borrowing a year when needed. With FUP
                            ' month 11 and today's month 3 of the next year, premiumMM becomes 15
                            ' and the year drops by one, giving 15 − 11 = 4.
                            If premiumMM >= premiumDueMM Then
                                CalendarMM = premiumMM - premiumDueMM
                            Else
                                premiumMM = premiumMM + 12
                                premiumYYYY = premiumYYYY - 1
                                CalendarMM = premiumMM - premiumDueMM
                            End If
                            ' Whole months from the due date to today, after both borrows.
                            newMM = (premiumYYYY - premiumDueYYYY) * 12 + CalendarMM

                            Dim round1 As Integer = newDD
                            ' Leftover days make a part month count as a full one once at least
                            ' one month has passed. With due date 10/01/2024 and today 20/09/2024,
                            ' newDD is 10 and newMM is 8, so newMM becomes 9.
                            If (newDD > 0) Then
                                If (newMM > 0) Then
                                    newMM = newMM + 1
                                End If
                            End If
                            ' Less than one month past the due date: only the single premium is
                            ' shown as due, with no late fee.
                            If (newMM < 1) Then
                                'policy in grace period
                                MsgBox("Policy in grace period")
                                GracePeriodBit = True
                                txtPremiumCount.Text = 1
                                txtosPremiumAmount.Text = xpremium
                                txtLateFee.Text = ""
                                txtTotalDues.Text = xpremium
                            ElseIf newMM <= 60 Then
                                PremiumStartDD = xcombodocDD
                                premiumstartMM = xcombodocMM
                                premiumstartYYYY = xcombodocYYYY

                                pDD = xThisdayDD
                                premiumMM = xThisdayMM
                                premiumYYYY = xThisdayYYYY
                                Dim CurrentMonths As Integer = premiumYYYY * 12 + premiumMM
                                Dim DiffMonths As Integer = CurrentMonths - (premiumDueYYYY * 12 + premiumDueMM)
                                Dim diffModeVal As Integer = (DiffMonths Mod modevalue)
                                Dim xyDD As Integer = round1
                                ' A day of the month before the DOC day means the current month is
                                ' not complete, so it is not counted.
                                If pDD < PremiumStartDD Then
                                    DiffMonths -= 1
                                End If

                                ' Premiums due are the whole periods plus the one in progress.
                                ' Quarterly, 8 months past due, with today's day on or after the
                                ' DOC day: Int(8/3) + 1 = 3 premiums, and diffModeVal is 8 Mod 3 =
                                ' 2.
                                CalendarMMYYYY = Int(DiffMonths / modevalue) + 1

                                Dim intratefacot As Double = 0
                                ' Same rate band as in btnCal, read again from the DOC combos.
                                If CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text >= "19720915" Then
                                    If Not (CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text > "19720914" And CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text <= "19861231") Then
                                        intratefacot = 9.5
                                    Else
                                        intratefacot = 7.5
                                    End If
                                Else
                                    intratefacot = 6
                                End If

                                ' Looks up the table factor for this mode letter, premium count
                                ' and rate; findInterestFactor returns 0 when no row matches.
                                Dim Findn As Double = findInterestFactor(mode, CalendarMMYYYY, intratefacot)

                                ' The factor times the premium, less the premiums themselves,
                                ' leaves the interest part of the table amount.
                                Dim term9 As Double = Findn * RevivalPremium - (RevivalPremium * CalendarMMYYYY)
                                ' Interest on one premium for the diffModeVal extra months, at the
                                ' rate divided by 12 per month, rounded to a whole amount. For
                                ' premium 1000 at 9.5 over 2 months: 1000 × 9.5 × 2 / 1200 =
                                ' 15.83, which rounds to 16.
                                Dim term10 As Double = System.Math.Round(RevivalPremium * intratefacot * diffModeVal / 1200)

                                ' Adds simple interest for the leftover days, at the yearly rate
                                ' over 365 days, and rounds again. For 10 days: 1000 × 9.5 × 10 /
                                ' 36500 = 2.60, so 16 becomes 19.
                                term10 = System.Math.Round(term10 + (RevivalPremium * intratefacot * xyDD) / 36500)

                                GrandTotalInterest = term9 + term10

                                ' The outstanding amount is the premium count times the premium;
                                ' total dues add the rounded late fee, read back from its box.
                                txtPremiumCount.Text = CalendarMMYYYY
                                txtosPremiumAmount.Text = CalendarMMYYYY * RevivalPremium
                                txtLateFee.Text = System.Math.Round(GrandTotalInterest, 0)
                                txtTotalDues.Text = System.Math.Round(Val(txtLateFee.Text) + Val(txtosPremiumAmount.Text), 0)

                            Else
                                'more than 5 years till last premium is due.
                                MsgBox("Policy lapsed for more than 5 years")
                                ' Over 60 months nothing is priced; NoCalToBeDone is raised, and
                                ' btnCal clears it after the call.
                                NoCalToBeDone = True
                            End If
                        End If
                    End If
                End If
            Else
                ' The FUP month lies after today's month.
                MsgBox("No Premium Due", MsgBoxStyle.Information)
            End If
            ' For every mode except Monthly the loop ends here; WithinGrace adds a "No Premium
            ' Due" message before leaving.
            If GotMode = False Then
                Do
                    If WithinGrace = False Then
                        SinglePremium = False
                        Exit Sub
                    End If
                    WithinGrace = False
                    MsgBox("No Premium Due", MsgBoxStyle.Information)
                Loop
            End If
            ' Monthly: the one-month values are set and the loop goes round again. With
            ' NewRevScenario True the pricing block runs, and the Sub then leaves through the
            ' branch above.
            GotMode = False
            modevalue = 1
            mode = "M"
            NewRevScenario = True
        Loop While NewRevScenario

    End Sub 'calLateFee

#End Region

    ''' <summary>
    ''' Loads the customer names, the mode names and the day, month and year choices, and shows
    ''' today's date in the this-day boxes. LB starts hidden until txtPolNo_TextChanged shows it.
    ''' </summary>
    Private Sub LFC_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        LB.Visible = False

        CBNOMASTER.Checked = False

        cmb_policy.Items.Clear()
        FILLCODE()

        ComboMode.Items.Add("Yearly")
        ComboMode.Items.Add("Half Yearly")
        ComboMode.Items.Add("Quarterly")
        ComboMode.Items.Add("Monthly")
        Dim index As Integer = 0

        ' Adds the values 1 to 31, because the increment comes before the Add.
        Do While index < 31
            index += 1
            CombodocDD.Items.Add(index)
            ThisdayDD.Items.Add(index)
            ComboFUPdd.Items.Add(index)
        Loop

        index = 0

        Do While index < 12
            index += 1
            CombodocMM.Items.Add(index)
            ThisdayMM.Items.Add(index)
            CombofupMM.Items.Add(index)
        Loop

        ' Years run from the current year down to 1960 inclusive, newest first.
        index = Now.Year + 1

        Do While index > 1960
            index -= 1
            CombodocYYYY.Items.Add(index)
            ComboFUPyyyy.Items.Add(index)
            ThisdayYYYY.Items.Add(index)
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
    ''' Settles arrears under 6 months, the grace case and the over-60-month case, and leaves
    ''' LateFee6CalculatedBit False from 6 months up so that btnCal goes on to calLateFee. Elapsed
    ''' time runs from the DOC day in the FUP month up to the real date, kept as whole months in
    ''' premiumDD and leftover days in newCount. Depending on the mode, the leftover days may add
    ''' one month before the premiums and interest are worked out. The nested Do loops carry the
    ''' jumps between these stages: UseMyFormula restarts for Monthly, and GrandTotal reruns the
    ''' pricing with the adjusted month count.
    ''' </summary>
    Private Sub calLateFeeWithin6Months()
        Dim premiumDD As Integer
        Dim newCount As Integer

        Dim UseMyFormula As Boolean = False
        Dim UseMyFormulaMonth1 As Boolean = False
        Dim UseMyFormulaMonth6 As Boolean = False
        Dim UseMyFormulaQuat As Boolean = False
        Dim GrandTotal As Boolean = False
        Dim SingleMonth As Boolean = False
        Dim UseMyFormulaMonth7 As Boolean = False
        ' Starts False, so any path that does not set it leaves the case to btnCal's own checks.
        LateFee6CalculatedBit = False

        Dim days(11) As Integer
        Dim calDays() As Integer
        Dim CalendarMMYYYY As Integer
        Dim NoOfPremiums As Integer
        Dim yy As Integer

        days(0) = 31
        days(1) = 28
        days(2) = 31
        days(3) = 30
        days(4) = 31
        days(5) = 30
        days(6) = 31
        days(7) = 31
        days(8) = 30
        days(9) = 31
        days(10) = 30
        days(11) = 31

        calDays = days

        If Now.Year Mod 4 = 0 Then
            calDays(1) = 29
        End If
        ' Padded for the YYYYMMDD string comparison just below; the reason is given at the same
        ' step in btnCal.
        If CombodocMM.Text.Length < 2 Then
            CombodocMM.Text = "0" & CombodocMM.Text
        End If
        If CombodocDD.Text.Length < 2 Then
            CombodocDD.Text = "0" & CombodocDD.Text
        End If
        Dim RateOfInterest As Double = 0
        ' Same rate band as in btnCal. The result goes into txtIntRate, which the interest loop
        ' below reads back with Val.
        If CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text >= "19720915" Then
            If Not (CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text > "19720914" _
            And CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text <= "19861231") _
            Then
                RateOfInterest = 9.5
            Else
                RateOfInterest = 7.5
            End If
        Else
            RateOfInterest = 6
        End If
        Me.txtIntRate.Text = RateOfInterest.ToString
        ' Always the real date; the this-day combos are not read here.
        Dim pDD As Integer = Val(Today.Day)
        Dim pMM As Integer = Val(Today.Month)
        Dim pYYYY As Integer = Val(Today.Year)
        Dim RevivalPremium As Double = Val(txtPremium.Text)
        Dim premiumDueDD As Integer = Val(CombodocDD.Text)
        Dim premiumDueMM As Integer = Val(CombodocMM.Text)
        Dim premiumDueYYYY As Integer = Val(CombodocYYYY.Text)
        ' premiumstartDD is the DOC day, and premiumESPmm and premiumESPyyyy are the FUP month and
        ' year, so elapsed time is measured from the DOC day in the FUP month.
        Dim premiumstartDD As Integer = Val(CombodocDD.Text)
        Dim premiumESPmm As Integer = Val(CombofupMM.Text)
        Dim premiumESPyyyy As Integer = Val(ComboFUPyyyy.Text)

        Select Case ComboMode.Text

            Case "Yearly"
                modevalue = 12

                mode = "Y"
            Case "Half Yearly"
                modevalue = 6

                mode = "H"
            Case "Quarterly"
                modevalue = 3

                mode = "Q"

            ' Monthly only sets SingleMonth here; the one-month values are set on a restart
            ' further down. Any other text is single premium: UseMyFormulaMonth7 blocks the
            ' pricing, and the Sub later leaves without writing results.
            Case Else
                SingleMonth = (ComboMode.Text = "Monthly")
                If Not SingleMonth Then
                    MsgBox("It is a Single Premium POlicy.")
                    UseMyFormulaMonth7 = True
                End If
        End Select

        ' Three nested loops route control. The innermost repeats while UseMyFormula is set (the
        ' Monthly restart), and the middle and outer ones repeat while GrandTotal is set (pricing
        ' with the adjusted month count). Exit Do on UseMyFormulaMonth1 jumps out of both inner
        ' loops to the month increment at the end.
        Do
            Do
                Do
                    ' On the first pass, Monthly (SingleMonth) and single premium
                    ' (UseMyFormulaMonth7) both skip down to the restart logic. The elapsed-time
                    ' step runs only on a first pass or the Monthly restart, never on a GrandTotal
                    ' rerun, so premiumDD keeps its adjusted value.
                    If UseMyFormula OrElse GrandTotal OrElse Not SingleMonth Then
                        If UseMyFormula OrElse GrandTotal OrElse Not UseMyFormulaMonth7 Then
                            If UseMyFormula OrElse Not GrandTotal Then
                                If UseMyFormula OrElse Not GrandTotal Then
                                    UseMyFormula = False
                                    newCount = 0
                                    CalendarMMYYYY = 0
                                    yy = 0
                                    ' Index of the previous month in calDays, clamped to 0 for
                                    ' January, as in calLateFee.
                                    yy = pMM - 2
                                    If yy <= 0 Then
                                        yy = 0
                                    End If
                                    ' Leftover days past the DOC day; an earlier day borrows the
                                    ' previous month's length. With DOC day 20 and today 10
                                    ' August: pDD becomes 41, pMM becomes 7 and newCount is 21.
                                    If pDD >= premiumstartDD Then
                                        newCount = pDD - premiumstartDD
                                    Else
                                        pDD = pDD + calDays(yy)
                                        pMM = pMM - 1
                                        newCount = pDD - premiumstartDD
                                    End If
                                    ' Months since the FUP month, borrowing a year when needed.
                                    ' Continuing with FUP 03/2024, pMM 7 gives 4, so premiumDD is
                                    ' 0 × 12 + 4 = 4.
                                    If pMM >= premiumESPmm Then
                                        CalendarMMYYYY = pMM - premiumESPmm
                                    Else
                                        pMM = pMM + 12
                                        pYYYY = pYYYY - 1
                                        CalendarMMYYYY = pMM - premiumESPmm
                                    End If
                                    'premiumDD is the number of months elapsed since the first unpaid premium fell due.
                                    'newCount holds the difference of days in the first month.
                                    premiumDD = (pYYYY - premiumESPyyyy) * 12 + CalendarMMYYYY
                                End If
                            End If
                            ' Over 60 months skips the pricing; a GrandTotal rerun always passes
                            ' this test.
                            If GrandTotal OrElse premiumDD <= 60 Then
                                If Not GrandTotal Then
                                    If Not GrandTotal Then
                                        ' Day rules apply to non-Monthly modes only; Monthly
                                        ' ignores leftover days.
                                        If (Mid(ComboMode.Text, 1, 1) <> "M") Then
                                            If premiumDD >= 1 Then
                                                ' Exactly one month with no leftover days is treated
                                                ' as grace as well, through the UseMyFormulaQuat
                                                ' branch after the pricing step.
                                                UseMyFormulaQuat = (premiumDD = 1) And (newCount = 0)
                                                If Not UseMyFormulaQuat Then
                                                    If ((Mid(ComboMode.Text, 1, 1) = "Y") Or (Mid(ComboMode.Text, 1, 1) = "H")) Then
                                                        ' Yearly and Half Yearly: 15 or more leftover days
                                                        ' add a month, through UseMyFormulaMonth6 and the
                                                        ' increment after the inner loop, while fewer go
                                                        ' straight to pricing with the count unchanged. For
                                                        ' Yearly at 3 months 20 days, premiumDD becomes 4;
                                                        ' at 3 months 10 days it stays 3.
                                                        If (newCount >= 15) Then
                                                            UseMyFormulaMonth6 = (newCount > 14)
                                                        Else
                                                            LateFee6CalculatedBit = True
                                                            premiumDD = premiumDD + 0
                                                            GrandTotal = True
                                                        End If
                                                    End If
                                                    If Not UseMyFormulaMonth6 Then
                                                        If Not GrandTotal Then
                                                            ' Quarterly: within the first 2 months, more than 14
                                                            ' leftover days add a month, through
                                                            ' UseMyFormulaMonth1 and the increment at the end of
                                                            ' the outer loop. After 2 months, any leftover day
                                                            ' adds one at once, before pricing.
                                                            If ((Mid(ComboMode.Text, 1, 1) = "Q")) Then
                                                                If premiumDD <= 2 Then
                                                                    UseMyFormulaMonth1 = newCount > 14
                                                                Else
                                                                    LateFee6CalculatedBit = True
                                                                    If newCount > 0 Then
                                                                        premiumDD = premiumDD + 1
                                                                    End If
                                                                    GrandTotal = True
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            Else
                                                ' Less than one month past due: one premium is shown
                                                ' with no fee, and UseMyFormulaMonth7 makes the
                                                ' pricing step skip.
                                                MsgBox("Policy in grace period")
                                                LateFee6CalculatedBit = True
                                                GracePeriodBit = True
                                                txtPremiumCount.Text = 1
                                                txtosPremiumAmount.Text = RevivalPremium
                                                txtLateFee.Text = ""
                                                txtTotalDues.Text = RevivalPremium
                                                UseMyFormulaMonth7 = True
                                            End If
                                        End If
                                    End If
                                End If

                                ' Pricing step. It is skipped while a pending rule flag (Month1,
                                ' Month6 or Quat) is set, or while Month7 blocks it, except on a
                                ' GrandTotal rerun.
                                If Not UseMyFormulaMonth1 Then
                                    If Not UseMyFormulaMonth6 Then
                                        If Not UseMyFormulaQuat Then
                                            If GrandTotal OrElse Not UseMyFormulaMonth7 Then
                                                If Not GrandTotal Then
                                                    If (Mid(ComboMode.Text, 1, 1) = "M") Then
                                                        If newCount > 0 Then
                                                            premiumDD = premiumDD + 0
                                                        End If
                                                    End If
                                                End If
                                                ' Cleared so the outer loops end after this pricing
                                                ' unless a rule flag raises it again.
                                                GrandTotal = False
                                                ' The number of premiums is premiumDD / modevalue
                                                ' rounded up. Quarterly at 4 months gives Int(4/3) =
                                                ' 1 plus 1 for the remainder, so 2 premiums; exactly
                                                ' 3 months gives 1.
                                                Dim diffModeVal As Integer = premiumDD Mod modevalue

                                                NoOfPremiums = Int(premiumDD / modevalue)
                                                If diffModeVal <= 0 Then
                                                    NoOfPremiums = NoOfPremiums + 0
                                                Else
                                                    NoOfPremiums = NoOfPremiums + 1
                                                End If
                                                ' From 6 months up no fee is worked out here; the
                                                ' False flag tells btnCal to run calLateFee.
                                                If premiumDD >= 6 Then
                                                    LateFee6CalculatedBit = False
                                                Else
                                                    LateFee6CalculatedBit = True

                                                    Dim i As Integer = 0
                                                    Dim halfYearCount As Integer = 0
                                                    Dim totalInterest As Double = 0
                                                    Dim interest As Double = 0
                                                    Dim premReceivedAmount As Double = 0
                                                    Dim diff As Object = 0
                                                    Dim diff2 As Object = premiumDD
                                                    Dim totalInterest2 As Double = 0
                                                    Dim premiumAmount As Double = RevivalPremium
                                                    ' The first pass charges the oldest premium for all
                                                    ' premiumDD months, and each later pass charges the
                                                    ' next premium modevalue months fewer, until no full
                                                    ' period is left. Monthly at 3 months with premium
                                                    ' 500 and rate 7.5: 500 × 7.5 / 1200 = 3.125 a month
                                                    ' over 3 + 2 + 1 months gives 18.75.
                                                    Do While diff < diff2
                                                        ' Monthly interest on the premium, compounded every six months.
                                                        Do While i < premiumDD
                                                            i += 1
                                                            halfYearCount += 1

                                                            ' The rate read back from txtIntRate is a yearly
                                                            ' percentage; divided by 1200 it becomes the monthly
                                                            ' fraction.
                                                            interest = premiumAmount * Val(txtIntRate.Text) / 1200

                                                            totalInterest += interest
                                                            premReceivedAmount += interest

                                                            If halfYearCount = 6 Then
                                                                premiumAmount += totalInterest
                                                                totalInterest = 0
                                                                halfYearCount = 0
                                                            End If
                                                        Loop

                                                        totalInterest2 += premReceivedAmount
                                                        premReceivedAmount = 0
                                                        i = 0
                                                        diff = 0

                                                        ' Moves on to the next premium, which has been
                                                        ' unpaid modevalue months fewer, starting again from
                                                        ' the plain premium.
                                                        If diff2 > modevalue Then
                                                            diff2 = diff2 - modevalue
                                                            premiumDD = diff2
                                                            premiumAmount = RevivalPremium
                                                            halfYearCount = 0
                                                            totalInterest = 0
                                                        Else
                                                            diff2 = 0
                                                        End If
                                                    Loop
                                                    ' Results are written only while round2 is 0.
                                                    If round2 = 0 Then
                                                        txtPremiumCount.Text = NoOfPremiums
                                                        txtosPremiumAmount.Text = NoOfPremiums * RevivalPremium
                                                        txtLateFee.Text = Math.Round(totalInterest2, 2)

                                                        ' RoundThePaises leaves its result in LateFee, so
                                                        ' 18.75 becomes 18.8.
                                                        Me.RoundThePaises(Val(txtLateFee.Text))
                                                        txtLateFee.Text = Math.Round(LateFee, 2)
                                                        ' Total dues add the late fee rounded to a whole
                                                        ' amount: Round(18.8) + 1500 = 1519.
                                                        txtTotalDues.Text = Math.Round(Math.Round(Val(txtLateFee.Text)) + Val(txtosPremiumAmount.Text), 0)
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                ' Over 60 months: the flags are set so that btnCal neither
                                ' recalculates nor calls calLateFee.
                                MsgBox("Policy lapsed for more than 5 years")
                                LateFee6CalculatedBit = True
                                NoCalToBeDone = True
                            End If
                        End If
                    End If

                    ' UseMyFormulaMonth1 leaves both inner loops, so the Quarterly month increment
                    ' at the end of the outer loop runs.
                    If UseMyFormulaMonth1 Then
                        Exit Do
                    End If
                    ' Restart handling, skipped while UseMyFormulaMonth6 is pending. Without a
                    ' pending Quat case it leaves the Sub, except on the first Monthly pass, where
                    ' it sets the one-month values and raises UseMyFormula to restart the
                    ' innermost loop.
                    If Not UseMyFormulaMonth6 Then
                        Do
                            If UseMyFormulaQuat = False Then
                                If SingleMonth = False Then
                                    UseMyFormulaMonth7 = False
                                    Exit Sub
                                End If
                                SingleMonth = False
                                modevalue = 1
                                mode = "M"
                                UseMyFormula = True
                            End If

                            If UseMyFormula Then
                                Exit Do
                            End If

                            ' Exactly one month with no leftover days: the grace result is shown,
                            ' and the next turn of this loop leaves the Sub.
                            UseMyFormulaQuat = False
                            MsgBox("Policy in grace period")
                            LateFee6CalculatedBit = True
                            GracePeriodBit = True
                            txtPremiumCount.Text = 1
                            txtosPremiumAmount.Text = RevivalPremium
                            txtLateFee.Text = ""
                            txtTotalDues.Text = RevivalPremium
                            UseMyFormulaMonth7 = True
                        Loop
                    End If
                Loop While UseMyFormula
                If UseMyFormulaMonth1 Then
                    Exit Do
                End If
                ' Yearly or Half Yearly with 15 or more leftover days: one more month is counted,
                ' and the pricing reruns through the middle loop.
                UseMyFormulaMonth6 = False
                LateFee6CalculatedBit = True
                premiumDD = premiumDD + 1
                GrandTotal = True
            Loop While GrandTotal
            ' Quarterly within 2 months with more than 14 leftover days: one more month is
            ' counted, then the pricing reruns.
            UseMyFormulaMonth1 = False
            LateFee6CalculatedBit = True
            premiumDD = premiumDD + 1
            GrandTotal = True
        Loop While GrandTotal
    End Sub

    ''' <summary>
    ''' Empties the date, mode, premium, rate and result boxes and the policy choice; Button2 calls
    ''' it before opening the search panel.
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
        txtTotalDues.Text = ""
        txtosPremiumAmount.Text = ""
        txtTotalDues2.Text = ""
        txtValidUpto.Text = ""
        txtPremiumCount.Text = ""
        cmb_policy.Text = ""
    End Sub

    ''' <summary>
    ''' Pressing Enter moves focus along the entry order: customer, policy, DOC day, month and year,
    ''' mode, premium, FUP day, month and year, then the this-day boxes. The sender is matched by
    ''' its Name at run time, so any control attached to this handler joins the chain by name. On
    ''' yyvalid, Enter moves to the Calculate button; on the last this-day box, ddvalid and mmvalid,
    ''' the key is only marked as handled.
    ''' </summary>
    Private Sub cmb_ccode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmb_ccode.KeyPress
        If e.KeyChar = Chr(13) Then
            If sender.name = "cmb_ccode" Then
                Me.cmb_policy.Focus()
                e.Handled = True
            ElseIf sender.name = "cmb_policy" Then
                Me.CombodocDD.Focus()
                e.Handled = True
            ElseIf sender.name = "CombodocDD" Then
                Me.CombodocMM.Focus()
                e.Handled = True
            ElseIf sender.name = "CombodocMM" Then
                Me.CombodocYYYY.Focus()
                e.Handled = True
            ElseIf sender.name = "CombodocYYYY" Then
                Me.ComboMode.Focus()
                e.Handled = True
            ElseIf sender.name = "ComboMode" Then

                Me.txtPremium.Focus()
                e.Handled = True
            ElseIf sender.name = "txtPremium" Then
                Me.ComboFUPdd.Focus()
                e.Handled = True
            ElseIf sender.name = "ComboFUPdd" Then
                Me.CombofupMM.Focus()
                e.Handled = True
            ElseIf sender.name = "CombofupMM" Then
                Me.ComboFUPyyyy.Focus()
                e.Handled = True
            ElseIf sender.name = "ComboFUPyyyy" Then
                Me.ThisdayDD.Focus()
                e.Handled = True
            ElseIf sender.name = "ThisdayDD" Then

                Me.ThisdayMM.Focus()
                e.Handled = True

            ElseIf sender.name = "ThisdayMM" Then
                Me.ThisdayYYYY.Focus()
                e.Handled = True
            ElseIf sender.name = "ThisdayYYYY" Then
                e.Handled = True
            ElseIf sender.name = "ddvalid" Then
                e.Handled = True
            ElseIf sender.name = "mmvalid" Then
                e.Handled = True
            ElseIf sender.name = "yyvalid" Then
                Me.btnCal.Focus()
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the policy list for the chosen customer.
    ''' </summary>
    Private Sub cmb_ccode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_ccode.SelectedIndexChanged

        round2 = 0
        FILLAGET(cmb_ccode.Text)
    End Sub

    ''' <summary>
    ''' Fills the form from the chosen policy, but only when a customer is chosen.
    ''' </summary>
    Private Sub cmb_policy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_policy.SelectedIndexChanged

        round2 = 0
        If Me.cmb_ccode.Text <> "" Then
            FillData(cmb_ccode.Text, cmb_policy.Text)
        End If
    End Sub

    ''' <summary>
    ''' Raises rateM in steps of 0.00000001 until quarterly compounding of rateM / 4 reaches irateQ,
    ''' which takes millions of passes. It then sums two compounded terms, for i = 2 and i = 1, and
    ''' shows the total in a message box.
    ''' </summary>
    Private Sub convertIrateQ()
        Dim rateM As Double = 0.06
        Dim irateQ As Double = 0.0972
        Dim keeprate As Double = 0

        Do While keeprate < irateQ
            keeprate = (1 + (rateM / 4)) ^ 4 - 1
            rateM = rateM + 0.00000001
        Loop

        Dim rateOfInt As Double
        rateOfInt = rateM / 4
        Dim totalAmount As Double = 0
        For i As Integer = 2 To 1 Step -1
            totalAmount = totalAmount + 1752 * (((1.02347) ^ i))
        Next

        MsgBox(totalAmount)
    End Sub

    ''' <summary>
    ''' Lists the policy numbers held under one customer name in cmb_policy, after clearing the
    ''' list. Errors are caught and ignored, so a failed query adds no entries and shows no message.
    ''' </summary>
    Private Sub FILLAGET(ByVal CCODE As String)

        Try
            Dim cmdAgent As OleDbCommand
            Dim cn As New OleDb.OleDbConnection(m.strConnAgent)
            cmb_policy.Items.Clear()
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' The name is bound as a positional OLE DB parameter; only the order of parameters
            ' matters, not the "?" name given to AddWithValue.
            cmdAgent = New OleDbCommand("SELECT * FROM NewPolicyMaster where CusName=?", cn)
            cmdAgent.Parameters.AddWithValue("?", CCODE)

            Dim dr As OleDbDataReader = cmdAgent.ExecuteReader
            While dr.Read
                cmb_policy.Items.Add(dr("PolicyNumber"))
            End While
            dr.Close()
            cmdAgent.Dispose()
            cn.Close()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Fills cmb_ccode with each distinct customer name in alphabetical order; errors are caught
    ''' and ignored.
    ''' </summary>
    Private Sub FILLCODE()
        Try
            Dim cmdAgent As OleDbCommand
            Dim cn As New OleDb.OleDbConnection(m.strConnAgent)
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cmb_ccode.Items.Clear()
            cn.Open()
            cmdAgent = New OleDbCommand("SELECT distinct CusName FROM NewPolicyMaster order by CusName asc", cn)
            Dim dr As OleDbDataReader = cmdAgent.ExecuteReader
            While dr.Read
                cmb_ccode.Items.Add(dr("CusName"))
            End While
            dr.Close()
            cmdAgent.Dispose()
            cn.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen policy's mode, DOC, premium, FUP, plan, term and PPT into the form, then
    ''' sets the rate band and today's date. Only the first row is read. If no row comes back,
    ''' reading the first field raises an error that the Catch ignores, and the form is left
    ''' unchanged.
    ''' </summary>
    Private Sub FillData(ByVal cname As String, ByVal policy As String)
        Try
            Dim today As String = Date.Today
            Dim strsqlagent As String = "select PlanCode,Term,PPT,Plancode,DOC,Premium,FUP,Mode from NewPolicyMaster where PolicyNumber=?"
            Dim cmdAgent As OleDbCommand
            Dim cn As New OleDb.OleDbConnection(m.strConnAgent)
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            cmdAgent = New OleDbCommand(strsqlagent, cn)
            cmdAgent.Parameters.AddWithValue("?", policy)
            Dim dr As OleDbDataReader = cmdAgent.ExecuteReader
            dr.Read()


            ComboMode.Text = dr("Mode").ToString
            ' DOC and FUP are cut by position from their text form, which is expected as
            ' dd/mm/yyyy: "05/03/1990" gives 05, 03 and 1990.
            CombodocDD.Text = Mid(dr("DOC").ToString, 1, 2)
            CombodocMM.Text = Mid(dr("DOC").ToString, 4, 2)
            CombodocYYYY.Text = Mid(dr("DOC").ToString, 7, 4)

            txtPremium.Text = dr("Premium").ToString
            ComboFUPdd.Text = Mid(dr("FUP").ToString, 1, 2)
            CombofupMM.Text = Mid(dr("FUP").ToString, 4, 2)
            ComboFUPyyyy.Text = Mid(dr("FUP").ToString, 7, 4)
            TextBox1.Text = dr("PlanCode").ToString
            TextBox2.Text = dr("Term").ToString
            TextBox3.Text = dr("PPT").ToString

            cmdAgent.Dispose()
            cmdAgent = Nothing
            cn.Close()
            cn.Dispose()
            cn = Nothing

            ' Padding and rate band work as in btnCal; text cut from dd/mm/yyyy already has two
            ' digits.
            If CombodocMM.Text.Length < 2 Then
                CombodocMM.Text = "0" & CombodocMM.Text
            End If
            If CombodocDD.Text.Length < 2 Then
                CombodocDD.Text = "0" & CombodocDD.Text
            End If
            If CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text < "19720915" Then
                intrate = 6
            Else
                If Not (CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text > "19720914" _
                And CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text <= "19861231") _
                Then
                    intrate = 9.5
                Else
                    intrate = 7.5
                End If
            End If

            txtIntRate.Text = intrate

            ' The this-day boxes are reset to today's date, matching the date the calculators
            ' measure from.
            ThisdayDD.Text = Date.Today.Day
            ThisdayMM.Text = Date.Today.Month
            ThisdayYYYY.Text = Date.Today.Year
        Catch ex As Exception
        End Try
    End Sub

    '======================================================================

    Private Function findInterestFactor(ByVal mode As String, ByVal PremiumsCount As Integer, _
                                        ByVal xintrate As Double)
        ' Reads the late-fee factor for a mode letter, rate and premium count from latefeetable
        ' and returns it, or 0 when no row matches. Only the mode is bound as a parameter; the
        ' rate and count are written into the SQL text. Errors from the connection or the query
        ' propagate to the caller.
        Dim tfactor As Double = 0.0
        Dim cmdPolicyMaster As OleDbCommand
        Dim drPol As OleDbDataReader
        Dim cn As New OleDb.OleDbConnection(m.strConnAgent)

        Dim strsqlagent As String = "select factor from latefeetable where mode=? and rate = " _
        & xintrate & " and count=" & PremiumsCount
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        cmdPolicyMaster = New OleDbCommand(strsqlagent, cn)
        cmdPolicyMaster.Parameters.AddWithValue("?", mode)
        drPol = cmdPolicyMaster.ExecuteReader
        drPol.Read()
        ' Read has already moved to the first row; HasRows tells whether one exists, and the
        ' factor is read only then.
        If drPol.HasRows Then
            tfactor = drPol("factor")
        End If
        cmdPolicyMaster.Dispose()
        cmdPolicyMaster = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing

        Return tfactor
    End Function

    ''' <summary>
    ''' Picking an entry in LB loads that policy from policymaster into the form. The first 9
    ''' characters of the entry are taken as the policy number, matching how txtPolNo_TextChanged
    ''' builds each entry as number, " - " and name. Writing txtPolNo.Text raises
    ''' txtPolNo_TextChanged when the text changes, which shows and refills LB, so hiding LB is the
    ''' last step.
    ''' </summary>
    Private Sub LB_SelectedIndexChanged(sender As Object, e As EventArgs) _
   Handles LB.SelectedIndexChanged
        txtPolNo.Text = Mid(LB.SelectedItem, 1, 9)
        Dim strsqlagent As String = ""
        Dim cmdagent As OleDbCommand
        Dim cn As OleDbConnection
        Dim dragent As OleDbDataReader
        strsqlagent = "select * from policymaster where pmpolicynumber=?"
        cn = New OleDbConnection(m.strConnAgent)
        cn.Open()
        cmdagent = New OleDbCommand(strsqlagent, cn)
        cmdagent.Parameters.AddWithValue("?", txtPolNo.Text)
        dragent = cmdagent.ExecuteReader
        dragent.Read()
        Me.CombodocDD.Text = dragent("pmdocdd")
        Me.CombodocMM.Text = dragent("pmdocmm")
        Me.CombodocYYYY.Text = dragent("pmdocyyyy")
        Me.ComboMode.Text = dragent("pmmode")
        Me.txtPremium.Text = dragent("pmtotalmodalPremium")

        ' The FUP day is taken from the DOC day; policymaster supplies only the FUP month and year
        ' here.
        Me.ComboFUPdd.Text = CombodocDD.Text
        Me.CombofupMM.Text = dragent("pmfupmm")
        Me.ComboFUPyyyy.Text = dragent("pmfupyyyy")
        If CombodocMM.Text.Length < 2 Then
            CombodocMM.Text = "0" & CombodocMM.Text
        End If
        If CombodocDD.Text.Length < 2 Then
            CombodocDD.Text = "0" & CombodocDD.Text
        End If
        If CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text < "19720915" Then
            intrate = 6
        Else
            If Not (CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text > "19720914" _
            And CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text <= "19861231") _
            Then
                intrate = 9.5
            Else
                intrate = 7.5
            End If

        End If
        Me.txtIntRate.Text = intrate

        ThisdayDD.Text = Date.Today.Day
        ThisdayMM.Text = Date.Today.Month
        ThisdayYYYY.Text = Date.Today.Year


        cn.Close()
        LB.Visible = False
    End Sub

    ''' <summary>
    ''' Rounds the hundredths part up to the next multiple of 10 and stores the result in LateFee.
    ''' For 12.25: amount is 1225, the remainder 25 and the whole part 12; 25 Mod 10 is 5, so the
    ''' remainder becomes 30 and LateFee is 12.3. For 12.50 the remainder is 50 and LateFee stays
    ''' 12.5.
    ''' </summary>
    Private Sub RoundThePaises(ByVal LateFeeAmount)
        Dim amount As Double
        Dim remainder As Double
        amount = LateFeeAmount * 100
        remainder = amount Mod 100
        amount = (amount - (amount Mod 100)) / 100

        If remainder Mod 10 > 0 Then
            remainder = remainder - (remainder Mod 10) + 10
            remainder = remainder / 100
        Else
            remainder = remainder / 100
        End If

        LateFee = amount + remainder
    End Sub

    ''' <summary>
    ''' Each change to txtPolNo shows LB and lists the policymaster rows whose policy number starts
    ''' with the typed text, in number order. The prefix length is written into the SQL text, and
    ''' the text itself is a parameter. An empty box leaves LB visible and empty.
    ''' </summary>
    Private Sub txtPolNo_TextChanged(sender As Object, e As EventArgs) Handles txtPolNo.TextChanged
        LB.Visible = True
        LB.Items.Clear()
        Dim xx As Integer = 0
        xx = Len(txtPolNo.Text)
        If xx > 0 Then

            Dim strsqlagent As String = "select pmpolicynumber, pmcustomername, pmplancode from policymaster where mid(pmpolicynumber,1," _
                & CStr(xx) & ")=? order by pmpolicynumber"
            Dim cmdagent As OleDbCommand
            Dim cn As OleDbConnection
            Dim drmaster As OleDbDataReader
            cn = New OleDbConnection(m.strConnAgent)
            cn.Open()
            cmdagent = New OleDbCommand(strsqlagent, cn)
            cmdagent.Parameters.AddWithValue("?", txtPolNo.Text)
            drmaster = cmdagent.ExecuteReader

            Do While drmaster.Read

                ' Rows whose plan code is one of the codes listed here are left out of LB.
                If Not (drmaster("pmplancode") = "140" _
                        Or drmaster("pmplancode") = "172" _
                        Or drmaster("pmplancode") = "173" _
                        Or drmaster("pmplancode") = "180" _
                        Or drmaster("pmplancode") = "181" _
                        Or drmaster("pmplancode") = "187" _
                        Or drmaster("pmplancode") = "188" _
                        Or drmaster("pmplancode") = "191" _
                        Or drmaster("pmplancode") = "193" _
                        Or drmaster("pmplancode") = "194" _
                        Or drmaster("pmplancode") = "197" _
                        Or drmaster("pmplancode") = "801" _
                        Or drmaster("pmplancode") = "802" _
                        Or drmaster("pmplancode") = "803" _
                        Or drmaster("pmplancode") = "811" _
                        Or drmaster("pmplancode") = "901" _
                        Or drmaster("pmplancode") = "902") Then
                    ' Each entry is the policy number, " - " and the customer name;
                    ' LB_SelectedIndexChanged reads the first 9 characters back as the number.
                    LB.Items.Add(drmaster("PmPolicynumber") & " - " & drmaster("pmcustomername"))
                End If
            Loop
            cn.Close()
        End If
    End Sub

#Region "Function for Manual Method of Late Fee Calculation"

    ''' <summary>
    ''' Manual method: hands the plan code, rate, mode, this-day date, FUP date and premium to
    ''' NEWLATEFEE in PerFectNew.Module12, then shows what comes back.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

        ' Nothing happens unless the plan code and all six DOC and FUP parts are filled in and
        ' none of those parts is "0".
        If TextBox1.Text = "" Or CombodocDD.Text = "" Or CombodocMM.Text = "" Or CombodocYYYY.Text = "" Or ComboFUPdd.Text = "" Or CombofupMM.Text = "" Or ComboFUPyyyy.Text = "" Then

            Exit Sub
        End If

        If TextBox1.Text = "" Or CombodocDD.Text = "0" Or CombodocMM.Text = "0" Or CombodocYYYY.Text = "0" Or ComboFUPdd.Text = "0" Or CombofupMM.Text = "0" Or ComboFUPyyyy.Text = "0" Then

            Exit Sub
        End If

        ' From here on, any run-time error jumps to L0, and the Sub ends with the boxes as they
        ' were at that moment.
        On Error GoTo L0

        Dim valid As String = ""
        Dim PremiumCount As String = ""
        Dim lfc As String = ""
        Dim totaldues As String = ""

        Dim DocDate As String
        Dim fup1 As String
        Dim fup As String
        Dim paidup As String

        Dim sThisdayDD As String
        Dim sThisdayMM As String

        ' Day and month are padded to two digits so that both dates are built as dd/mm/yyyy.
        fup = ComboFUPdd.Text

        fup1 = CombofupMM.Text
        If fup.Length = 1 Then

            fup = "0" + fup

        End If

        If fup1.Length = 1 Then

            fup1 = "0" + fup1

        End If

        sThisdayDD = ThisdayDD.Text
        sThisdayMM = ThisdayMM.Text
        If sThisdayDD.Length = 1 Then

            sThisdayDD = "0" + sThisdayDD

        End If

        If sThisdayMM.Length = 1 Then

            sThisdayMM = "0" + sThisdayMM

        End If

        ' DocDate holds the this-day date, and paidup holds the FUP date.
        DocDate = sThisdayDD + "/" + sThisdayMM + "/" + ThisdayYYYY.Text
        paidup = fup + "/" + fup1 + "/" + ComboFUPyyyy.Text

        ' valid, PremiumCount, lfc and totaldues are read back after the call and shown.
        PerFectNew.Module12.NEWLATEFEE(TextBox1.Text, txtIntRate.Text, ComboMode.Text, DocDate, paidup, txtPremium.Text, valid, PremiumCount, lfc, totaldues)

        txtPremiumCount.Text = PremiumCount

        ' The outstanding premium is worked out as total dues less late fee; Val turns blank or
        ' non-numeric text into 0.
        txtosPremiumAmount.Text = Val(totaldues) - Val(lfc)
        txtLateFee.Text = lfc

        txtTotalDues.Text = totaldues
        txtValidUpto.Text = valid

        ' An empty premium count means no result, so zeros and N/A are shown instead.
        If PremiumCount = "" Then
            txtPremiumCount.Text = "0"
            txtosPremiumAmount.Text = "0"
            txtLateFee.Text = "0"
            txtTotalDues.Text = "0"
            txtValidUpto.Text = "N/A"
        End If

L0:

    End Sub

#End Region


    ''' <summary>
    ''' Opens the search panel with the full policy list after clearing the form.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Clear()
        datagridv()
        Panel2.Visible = True
    End Sub

    ''' <summary>
    ''' Binds all NewPolicyMaster rows, nine columns, to the grid and sets the header captions and
    ''' widths by column position, so the SELECT column order and these indexes must stay in step.
    ''' </summary>
    Private Sub datagridv()

        Dim strSQLqcode As String = "select PolicyNumber,CusName,PlanCode,Term,PPT,Mode,Premium,DOC,FUP from NewPolicyMaster"
        Dim cnPhoto = New OleDbConnection(u.strConnAgent)


        Dim adpPhoto As OleDbCommand

        adpPhoto = New OleDbCommand(strSQLqcode, cnPhoto)

        cnPhoto.Open()


        ' Fill reads every row into the DataTable, which stays bound to the grid after the
        ' connection closes.
        Dim data As OleDbDataAdapter = New OleDbDataAdapter(adpPhoto)
        Dim ds As DataTable = New DataTable

        data.Fill(ds)
        Me.DataGridView1.DataSource = ds

        cnPhoto.Close()


        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False

        Me.DataGridView1.RowHeadersVisible = True


        DataGridView1.Columns(0).HeaderText = "Policy No."
        DataGridView1.Columns(0).Width = 70
        DataGridView1.Columns(1).HeaderText = "Name"
        DataGridView1.Columns(1).Width = 140
        DataGridView1.Columns(2).HeaderText = "Plan"
        DataGridView1.Columns(2).Width = 40
        DataGridView1.Columns(3).HeaderText = "Term"
        DataGridView1.Columns(3).Width = 40
        DataGridView1.Columns(4).HeaderText = "PPT"
        DataGridView1.Columns(4).Width = 40
        DataGridView1.Columns(5).HeaderText = "Mode"
        DataGridView1.Columns(5).Width = 60
        DataGridView1.Columns(6).HeaderText = "Premium"
        DataGridView1.Columns(6).Width = 60
        DataGridView1.Columns(7).HeaderText = "DOC"
        DataGridView1.Columns(7).Width = 70
        DataGridView1.Columns(8).HeaderText = "FUP"
        DataGridView1.Columns(8).Width = 70

    End Sub

    ''' <summary>
    ''' A row click loads the policy whose number is in column 0 of the current row and hides the
    ''' panel.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim r As Integer = Me.DataGridView1.CurrentCell.RowIndex
        Dim polvalue As String
        Dim first As String = DataGridView1(0, r).Value

        polvalue = first
        AllDetails(polvalue)
        Panel2.Visible = False

    End Sub

    ''' <summary>
    ''' Loads the name, policy, plan, term, PPT, DOC, FUP, mode and premium for one policy number,
    ''' then sets the rate band. If several rows match, the last row's values remain; if none match,
    ''' the form is unchanged.
    ''' </summary>
    Private Sub AllDetails(ByVal que As String)

        Dim strSQLqcode As String = "select * from NewPolicyMaster where PolicyNumber=?"
        Dim cnPhoto = New OleDbConnection(u.strConnAgent)



        Dim adpPhoto As OleDbCommand

        If cnPhoto.State = ConnectionState.Closed Then
            cnPhoto.Open()
        End If
        adpPhoto = New OleDbCommand(strSQLqcode, cnPhoto)
        adpPhoto.Parameters.AddWithValue("?", que)
        Dim drd As OleDbDataReader = adpPhoto.ExecuteReader

        Do While drd.Read

            txtName.Text = drd("CusName")
            txtpolicy.Text = drd("PolicyNumber")
            TextBox1.Text = drd("PlanCode")
            TextBox2.Text = drd("Term")
            TextBox3.Text = drd("PPT")
            CombodocDD.Text = Mid(drd("DOC").ToString, 1, 2)
            CombodocMM.Text = Mid(drd("DOC").ToString, 4, 2)
            CombodocYYYY.Text = Mid(drd("DOC").ToString, 7, 4)
            ComboFUPdd.Text = Mid(drd("FUP").ToString, 1, 2)
            CombofupMM.Text = Mid(drd("FUP").ToString, 4, 2)
            ComboFUPyyyy.Text = Mid(drd("FUP").ToString, 7, 4)

            ComboMode.Text = drd("Mode")
            txtPremium.Text = drd("Premium")
            ' The rate follows the commencement-date band, and Button1 passes this text on as
            ' it is. calLateFeeWithin6Months recomputes it from the D.O.C. combos when btnCal
            ' runs.
            If CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text < "19720915" Then
                intrate = 6
            ElseIf CombodocYYYY.Text & CombodocMM.Text & CombodocDD.Text <= "19861231" Then
                intrate = 7.5
            Else
                intrate = 9.5
            End If
            txtIntRate.Text = intrate

        Loop

        adpPhoto.Dispose()
        adpPhoto = Nothing
        cnPhoto.Close()
        cnPhoto.Dispose()
        cnPhoto = Nothing

    End Sub

    ''' <summary>
    ''' Same grid as datagridv, filtered to names containing the text anywhere (the parameter is
    ''' wrapped in %) and ordered by name; column widths are not set here.
    ''' </summary>
    Private Sub datagridvByName(ByVal cnames As String)

        Dim strSQLqcode As String = "select PolicyNumber,CusName,PlanCode,Term,PPT,Mode,Premium,DOC,FUP from NewPolicyMaster where CusName Like ? order by CusName"
        Dim cnPhoto = New OleDbConnection(u.strConnAgent)

        Dim adpPhoto As OleDbCommand

        adpPhoto = New OleDbCommand(strSQLqcode, cnPhoto)
        adpPhoto.Parameters.AddWithValue("?", "%" & cnames & "%")

        cnPhoto.Open()


        Dim data As OleDbDataAdapter = New OleDbDataAdapter(adpPhoto)
        Dim ds As DataTable = New DataTable

        data.Fill(ds)
        Me.DataGridView1.DataSource = ds

        cnPhoto.Close()


        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False

        Me.DataGridView1.RowHeadersVisible = True

        DataGridView1.Columns(0).HeaderText = "Policy No."
        DataGridView1.Columns(1).HeaderText = "Name"
        DataGridView1.Columns(2).HeaderText = "Plan"
        DataGridView1.Columns(3).HeaderText = "Term"
        DataGridView1.Columns(4).HeaderText = "PPT"
        DataGridView1.Columns(5).HeaderText = "Mode"
        DataGridView1.Columns(6).HeaderText = "Premium"
        DataGridView1.Columns(7).HeaderText = "DOC"
        DataGridView1.Columns(8).HeaderText = "FUP"
    End Sub

    ''' <summary>
    ''' Same as datagridvByName, but matching the text anywhere in the policy number.
    ''' </summary>
    Private Sub datagridvBypolno(ByVal polno As String)

        Dim strSQLqcode As String = "select PolicyNumber,CusName,PlanCode,Term,PPT,Mode,Premium,DOC,FUP from NewPolicyMaster where PolicyNumber Like ? order by PolicyNumber  "
        Dim cnPhoto = New OleDbConnection(u.strConnAgent)

        Dim adpPhoto As OleDbCommand

        adpPhoto = New OleDbCommand(strSQLqcode, cnPhoto)
        adpPhoto.Parameters.AddWithValue("?", "%" & polno & "%")

        cnPhoto.Open()


        Dim data As OleDbDataAdapter = New OleDbDataAdapter(adpPhoto)
        Dim ds As DataTable = New DataTable

        data.Fill(ds)
        Me.DataGridView1.DataSource = ds

        cnPhoto.Close()


        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False

        Me.DataGridView1.RowHeadersVisible = True

        DataGridView1.Columns(0).HeaderText = "Policy No."
        DataGridView1.Columns(1).HeaderText = "Name"
        DataGridView1.Columns(2).HeaderText = "Plan"
        DataGridView1.Columns(3).HeaderText = "Term"
        DataGridView1.Columns(4).HeaderText = "PPT"
        DataGridView1.Columns(5).HeaderText = "Mode"
        DataGridView1.Columns(6).HeaderText = "Premium"
        DataGridView1.Columns(7).HeaderText = "DOC"
        DataGridView1.Columns(8).HeaderText = "FUP"
    End Sub

    ''' <summary>
    ''' The grid is refiltered on every change to the name search box.
    ''' </summary>
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        datagridvByName(TextBox4.Text)
    End Sub

    ''' <summary>
    ''' The grid is refiltered on every change to the policy-number search box.
    ''' </summary>
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        datagridvBypolno(TextBox5.Text)
    End Sub

    ''' <summary>
    ''' Hides the panel and empties both search boxes; each box that had text runs its search again
    ''' with an empty pattern.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Panel2.Visible = False
        TextBox4.Text = ""
        TextBox5.Text = ""
    End Sub


End Class
