' Computes premium-related figures for plan codes: late fees with interest loading and tax,
' tax-inclusive premiums, date gaps and reference dates. NEWLATEFEE drives the work. It normalises
' the mode through getModeName, takes tax rates from getTax, and measures gaps with MyDateDiff,
' which returns the diff structure. getServiceTax also uses getTax, whose "first/second"
' percentage string both callers split on "/". Dates pass between methods as strings: NEWLATEFEE
' formats them as dd/MM/yyyy, and MyDateDiff parses them back with Date.Parse.
Imports System.Math
Imports Microsoft.VisualBasic.Strings
Class utility
    ''' <summary>
    ''' Maps a trimmed, case-insensitive mode label to a one-letter code. Any unrecognised label
    ''' yields an empty string, which NEWLATEFEE then treats like monthly when choosing its step
    ''' size.
    ''' </summary>
    Public Shared Function getModeName(mode As String) As String
        mode = mode.ToLower.Trim
        If mode = "yearly" Then
            Return "Y"
        ElseIf mode = "half yearly" OrElse mode = "half-yearly" Then
            Return "H"
        ElseIf mode = "monthly" Then
            Return "M"
        ElseIf mode = "quarterly" Then
            Return "Q"
        ElseIf mode = "single" Then
            Return "S"
        ElseIf mode = "p" Then
            Return "P"
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Returns four strings: instalment count, late fee, total due, and the date up to which that
    ''' total holds. The two amounts are rounded to one decimal place. The ST argument is always
    ''' overwritten by getTax, so a value passed in has no effect.
    ''' </summary>
    Public Shared Function NEWLATEFEE(Plan As String, Mode As String, CalDate As String, FUPDate As String, PremAmt As Double, PremiumwithSt As Double, docdt As String, Optional ST As String = "") As String()
        ST = getTax(Plan)
        Dim FUPDate1 As Date = Date.Parse(FUPDate)
        Dim CalDate1 As Date = Date.Parse(CalDate)
        Dim docdate As Date = Date.Parse(docdt)
        Dim loading As Double = 0
        Dim latefee As Double = 0
        Dim no_of_mode As Double = 0
        Dim Total_latefee As Double = 0
        Dim ST1 As Double = 0
        Mode = getModeName(Mode)
        Dim fup_date As Date = New Date()
        ' Instalments falling on or after one year from docdt are tagged "2" in CalST and use the
        ' second tax rate; earlier ones are tagged "1".
        Dim endDate As Date = docdate.AddYears(1)
        Dim CalST As String = ""
        Try
            Dim LR As Double
            ' LR is the yearly loading percentage; the listed plans carry none, so they accrue
            ' only the plain premium.
            Select Case Plan
                Case "140", "172", "173", "180", "181", "187", "188", "191", "193", "194", "197", "901", "902"
                    LR = 0.0
                Case Else
                    LR = 9.5
            End Select

            Dim ltDiff As diff = MyDateDiff(CalDate, FUPDate)
            ' Whole months between the dates, with a leftover of 15 or more days counted as one
            ' extra month.
            Dim MonthsDiff As Double = (ltDiff.years * 12) + ltDiff.months + If(ltDiff.days <= 14, 0, 1)

            Dim nu_mode As Double = If(Mode = "Y", 12, If(Mode = "H", 6, If(Mode = "Q", 3, 1)))
            Dim DifferenceinDate As Double = 0.0
            loading = 0

            ' And binds tighter than Or/OrElse, so plans 153, 164 and 177 always take the late
            ' branch. Otherwise a payment is late past 30 days after FUPDate, or past 15 days for
            ' monthly mode.
            If (Not (Mode = "M") And Not (Mode = "E") And CalDate1 > FUPDate1.AddDays(30)) OrElse ((Mode = "M") Or (Mode = "E")) And CalDate1 > FUPDate1.AddDays(15) OrElse Plan = "153" Or Plan = "164" Or Plan = "177" Or (Plan = "190" And CalDate1 > FUPDate1.AddDays(15)) Then
                ' Walks each missed due date from FUPDate up to CalDate, stepping by the mode's
                ' months; each pass adds one instalment plus its loading.
                While FUPDate1 <= CalDate1
                    CalST = If(FUPDate1 >= endDate, CalST & "2", CalST & "1")
                    DifferenceinDate += 1
                    Dim LF_ldiff As diff = MyDateDiff(CalDate1.ToString("dd'/'MM'/'yyyy"), FUPDate1.ToString("dd'/'MM'/'yyyy"))
                    Dim LF_Years As Double = LF_ldiff.years, LF_Months As Double = LF_ldiff.months, LF_Days As Double = LF_ldiff.days
                    Dim DaysDiff As Double = If((Mode = "M") Or (Mode = "E"), 15.0, 30.0)
                    ' Months overdue for this instalment. Under one month counts as one only past
                    ' the grace days; otherwise it is whole months, plus one when more than 14
                    ' days are left over.
                    Dim LFMonths As Double = If((LF_Years = 0 AndAlso LF_Months = 0), (If(LF_Days > DaysDiff, 1.0, 0.0)), (LF_Years * 12) + LF_Months + (If(LF_Days > 14, 1.0, 0.0)))

                    MonthsDiff = LFMonths
                    ' Loading compounds in six-month blocks, with a shorter final block. Example:
                    ' LFMonths 8, LR 9.5, PremAmt 1000. The first block adds 1000*9.5*0.5/100 to
                    ' give 1047.5; the second block covers 2/12 of a year and adds about 16.59,
                    ' giving about 1064.09. With LFMonths 0, quarter is negative and no loading is
                    ' added.
                    Dim LF_PremLoad = PremAmt, LF_nm As Double = 0.0, quarter As Double = (LFMonths - 1.0) / 6

                    Dim quarterLoop As Double = LF_nm
                    While (quarterLoop <= quarter)
                        Dim LF_quarter = If(((quarterLoop + 1) * 6) > LFMonths, LFMonths - (quarterLoop * 6), 6) / 12
                        LF_PremLoad += (LF_PremLoad * LR * (LF_quarter)) / 100
                        quarterLoop += 1
                    End While
                    loading += LF_PremLoad


                    FUPDate1 = FUPDate1.AddMonths(nu_mode)
                End While

                no_of_mode = DifferenceinDate
                ' Subtracting the plain premiums leaves only the accumulated loading.
                latefee = loading - (PremAmt * DifferenceinDate)
                ' FUPDate1 has already been advanced past CalDate here. The 2.25 percent surcharge
                ' replaces 4.5 percent when that next due date falls a year or more after docdt.
                latefee = If(FUPDate1 >= endDate, (latefee * 2.25) / 100 + latefee, (latefee * 4.5) / 100 + latefee)

                ' With a tax rate, each instalment is taxed at the rate its CalST tag selects, and
                ' the late fee is added untaxed. Without one, the total is simply the premiums
                ' plus the late fee.
                If Not String.IsNullOrEmpty(ST) Then
                    For s As Integer = 0 To CalST.Length - 1
                        Dim st2() = ST.Split("/"c)
                        If CalST(s) = "1"c Then
                            Total_latefee += PremAmt + ((PremAmt * Convert.ToDouble(st2(0))) / 100)
                        Else
                            Total_latefee += PremAmt + ((PremAmt * Convert.ToDouble(st2(1))) / 100)
                        End If
                    Next
                    Total_latefee += latefee

                Else
                    Total_latefee = latefee + (PremAmt * DifferenceinDate)
                End If

                Dim MonthsDuration As Double = MonthsDiff
                ' Stepping back one mode gives the last due date counted. CalDate then moves
                ' forward a day at a time until the month count exceeds MonthsDuration, so
                ' fup_date is the last day on which the same month count still applies.
                FUPDate1 = FUPDate1.AddMonths(-nu_mode)
                Dim latest_act_fup_exceed As diff
                Do
                    CalDate1 = CalDate1.AddDays(1)
                    latest_act_fup_exceed = MyDateDiff(CalDate1.ToString("dd'/'MM'/'yyyy"), FUPDate1.ToString("dd'/'MM'/'yyyy"))
                Loop While (((latest_act_fup_exceed.years * 12) + latest_act_fup_exceed.months) + If(latest_act_fup_exceed.days > 14, 1, 0) <= MonthsDuration)
                fup_date = CalDate1.AddDays(-1)
            Else
                ' Within the grace period only the current instalment is due, with no late fee,
                ' and fup_date is the end of that grace period.
                no_of_mode = 1.0
                latefee = 0.0
                Dim CalST1 As String = If(FUPDate1 >= endDate, CalST & "2", CalST & "1")
                If Not ST Is Nothing AndAlso Not ST = "" Then
                    For s As Integer = 0 To CalST1.Length - 1
                        Dim st2() = ST.Split("/"c)
                        If CalST1(s) = "1"c Then
                            Total_latefee += PremAmt + ((PremAmt * Convert.ToDouble(st2(0))) / 100)
                        Else
                            Total_latefee += PremAmt + ((PremAmt * Convert.ToDouble(st2(1))) / 100)
                        End If
                    Next
                Else
                    Total_latefee = PremiumwithSt
                End If
                If Not (Mode = "M") And Not (Mode = "E") Then
                    Dim FUPDt As Date = Date.Parse(FUPDate)
                    fup_date = FUPDt.AddDays(30)
                ElseIf (Mode = "M") Or (Mode = "E") Then
                    Dim FUPDt As Date = Date.Parse(FUPDate)
                    fup_date = FUPDt.AddDays(15)
                End If
            End If

        Catch ex As Exception

        End Try
        ' If a parse or conversion fails above, the catch keeps whatever values were set so far,
        ' so the result can hold zeros and a default fup_date.
        latefee = Math.Round(latefee, 1)
        Total_latefee = Math.Round(Total_latefee, 1)
        Return {no_of_mode.ToString(), latefee.ToString(), Total_latefee.ToString(), fup_date.ToString("dd'/'MM'/'yyyy")}
    End Function

    ''' <summary>
    ''' Holds a gap as whole years, then the remaining months, then the remaining days, as filled in
    ''' by MyDateDiff.
    ''' </summary>
    Public Structure diff
        Public years As Double
        Public months As Double
        Public days As Double
    End Structure

    ''' <summary>
    ''' Measures how far date1 lies after date2. It adds whole years to date2, then months, then
    ''' days; each loop stops at the first step past date1, and one is subtracted. Example: 10
    ''' January 2020 to 25 March 2021 gives 1 year, 2 months, 15 days. Equal dates give zero in
    ''' every part, and a parse failure leaves all parts zero.
    ''' </summary>
    Public Shared Function MyDateDiff(date1 As String, date2 As String) As diff
        Dim ltdiff As New diff
        Dim finaldiff As New diff()
        Try
            Dim Day1 As Date = Date.Parse(date1)
            Dim Day2 As Date = Date.Parse(date2)

            Dim years As Long = 0
            Dim months As Long = 0
            Dim days As Long = 0

            Dim FromDateYears As Date = Day1
            Dim ToDateYears As Date = Day2
            While ToDateYears <= FromDateYears
                ToDateYears = ToDateYears.AddYears(1)
                years += 1
            End While
            finaldiff.years = years - 1
            Dim FromDateMonth As Date = Day2.AddYears(finaldiff.years)
            Dim FromDate As Date = Day1
            Dim ToDateMonths As Date = FromDateMonth
            While ToDateMonths <= FromDate
                ToDateMonths = ToDateMonths.AddMonths(1)
                months += 1
            End While
            finaldiff.months = months - 1
            Dim FinalMonth As Date = FromDateMonth.AddMonths(finaldiff.months)

            Dim FromDateDays As Date = Day1
            Dim ToDateDays As Date = FinalMonth
            While ToDateDays <= FromDateDays
                ToDateDays = ToDateDays.AddDays(1)
                days += 1
            End While
            finaldiff.days = days - 1
            FinalMonth.AddDays(CInt(finaldiff.days))

            ltdiff = finaldiff
        Catch ex As Exception
            ltdiff = finaldiff
        End Try
        Return ltdiff
    End Function

    ''' <summary>
    ''' Builds a new string one character at a time. Each character is found in Common.RepFr2 and
    ''' replaced by the character at that same position in RepStr1. CkI counts from one because
    ''' InStr and Mid are 1-based.
    ''' </summary>
    Public Shared Function GetD(ByVal FromSt2 As String)
        Dim CkI As Integer
        Dim CkStr As String
        Dim RepStr1 As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789~!@#$%^&*()_+{}|?><[],./=-`\ "
        Dim RepStr2 As String = Common.RepFr2
        Dim FromStr As String = ""
        For I = 0 To Len(FromSt2) - 1
            CkI = CkI + 1
            CkStr = Mid(RepStr1, InStr(RepStr2, Mid(FromSt2, CkI, 1)), 1)
            FromStr = FromStr & CkStr
        Next
        Return FromStr
    End Function
    ''' <summary>
    ''' Returns the premium plus tax rounded to a whole amount. If any argument is empty, or the
    ''' plan has no rate, the premium comes back unchanged. Example: plan 189 with premium 1000
    ''' gives 1000 + Round(18) = 1018.
    ''' </summary>
    Public Shared Function getServiceTax(plan As String, issue_date As String, fup_date As String, premium As String) As String
        Dim ServiceTax = premium
        If Not String.IsNullOrEmpty(premium) AndAlso Not String.IsNullOrEmpty(issue_date) AndAlso Not String.IsNullOrEmpty(fup_date) AndAlso Not String.IsNullOrEmpty(plan) Then

            Dim tax As String = getTax(plan)
            If Not String.IsNullOrEmpty(tax) Then
                Dim FDate As Date = Date.Parse(issue_date)
                Dim LDate As Date = Date.Parse(fup_date)

                Dim first_year_percentage As Double = Convert.ToDouble(tax.Split("/"c)(0))
                Dim second_year_percentage As Double = Convert.ToDouble(tax.Split("/"c)(1))
                Dim issueDateAfterOneYear As Date = FDate.AddMonths(12)
                Dim applicable_percentage As Double
                ' From one year after issue the second rate applies, except for plans 822, 823 and
                ' 904, which keep the first rate.
                If LDate >= issueDateAfterOneYear Then
                    If plan = "822" OrElse plan = "823" OrElse plan = "904" Then
                        applicable_percentage = first_year_percentage
                    Else
                        applicable_percentage = second_year_percentage
                    End If
                Else
                    applicable_percentage = first_year_percentage
                End If
                Dim maintain_percentage As Double = applicable_percentage
                Dim final_tax_amount As Double = Convert.ToDouble(premium) + Math.Round(Convert.ToDouble(premium) * (maintain_percentage / 100))
                ServiceTax = final_tax_amount.ToString
            End If
        End If
        Return ServiceTax
    End Function
    ''' <summary>
    ''' Returns "first/second" tax percentages for a plan, or an empty string when the plan has no
    ''' tax, which both callers treat as untaxed.
    ''' </summary>
    Public Shared Function getTax(plan As String) As String
        Dim tax As String = ""
        Select Case plan
            Case "189"
                tax = "1.8/1.8"
            Case "807", "808", "809", "812", "813", "814", "815", "816", "817", "818", "820", "821", "826", "827", "828", "830", "831", "832", "833",
                "834", "835", "836", "837", "838", "841", "843", "845", "846", "847"
                tax = "4.5/2.25"
            Case "822", "823", "904"
                tax = "18/18"
        End Select
        Return tax
    End Function
    ''' <summary>
    ''' Returns the dates five years ago, six months ago and today, each as dd/MM/yyyy text, in that
    ''' order.
    ''' </summary>
    Public Shared Function Lapsed() As String()
        Dim R5YR As Date = Date.Today
        R5YR = R5YR.AddYears(-5)
        Dim res_5yr As String = R5YR.ToString("dd'/'MM'/'yyyy")
        Dim R6MNTH As Date = Date.Today
        R6MNTH = R6MNTH.AddMonths(-6)
        Dim res_6mnth As String = R6MNTH.ToString("dd'/'MM'/'yyyy")
        Dim res_crntdt As String = Date.Today.ToString("dd'/'MM'/'yyyy")
        Return {res_5yr, res_6mnth, res_crntdt}
    End Function
End Class
