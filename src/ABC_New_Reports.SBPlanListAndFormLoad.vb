' Builds plan-specific date filters and drives the report form. The load handler reads ReportType
' to title the form and to preset or hide the date range. The run button later dispatches on the
' same code to one report routine. Each PLan_ function turns both DateTimePicker values into
' OR-joined range tests, and SB_PlanList joins them into one condition, so the pickers must hold
' the wanted range before it is called. MonthDate supplies the current month's first and last
' dates as text for presetting the pickers.
Imports System.Data.SQLite
Imports Perfect_Agent_Plus.PerFectNew
Partial Public Class ABC_New_Reports
    Inherits System.Windows.Forms.Form

#Region "Common Functions"
    ''' <summary>
    ''' Holds a code as text, "1" through "14", that the caller sets before the form loads. Both the
    ''' load handler and the run button compare against it, and since Equals is called on it,
    ''' leaving it Nothing makes loading throw.
    ''' </summary>
    Public ReportType As String
#End Region
#Region "Plan no based list"
    ''' <summary>
    ''' Matches a plan 113 row when any of four DOC_AY values, for arguments 18, 20, 22 and 24,
    ''' falls inside the picker range, bounds included. The opening ((( and closing ))) wrap the
    ''' four OR-ed tests in one group, so the result can be OR-ed with other plans without mixing
    ''' precedence.
    ''' </summary>
    Private Function PLan_113() As String
        Dim com1 As String = " (((PlanCode='113')  And (" & DOC_AY("18") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("18") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com3 As String = " ((PlanCode='113')  And (" & DOC_AY("20") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("20") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com4 As String = " ((PlanCode='113')  And (" & DOC_AY("22") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("22") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com2 As String = " ((PlanCode='113')  And (" & DOC_AY("24") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("24") & " <= " & DTD(DateTimePicker2.Text) & "))) "
        Return com1 & com3 & com4 & com2
    End Function
    ''' <summary>
    ''' Same shape as PLan_113 for plan 174, testing arguments 4, 8, 12 and 16.
    ''' </summary>
    Private Function PLan_174() As String
        Dim com1 As String = " (((PlanCode='174')  And (" & DOC_AY("4") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com3 As String = " ((PlanCode='174')  And (" & DOC_AY("8") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com4 As String = " ((PlanCode='174')  And (" & DOC_AY("12") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("12") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com2 As String = " ((PlanCode='174')  And (" & DOC_AY("16") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("16") & " <= " & DTD(DateTimePicker2.Text) & "))) "
        Return com1 & com3 & com4 & com2
    End Function
    ''' <summary>
    ''' Plan 179 depends on Term: Term 20 tests arguments 4, 8, 12 and 16, Term 16 tests 4, 8 and
    ''' 12, and Term 12 tests 4 and 8. A row with any other Term never matches.
    ''' </summary>
    Private Function PLan_179() As String
        Dim com1 As String = " (((Term=20 And PlanCode='179')  And (" & DOC_AY("4") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com11 As String = " ((Term=20 And PlanCode='179')  And (" & DOC_AY("8") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com13 As String = " ((Term=20 And PlanCode='179')  And (" & DOC_AY("12") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("12") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com12 As String = " ((Term=20 And PlanCode='179')  And (" & DOC_AY("16") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("16") & " <= " & DTD(DateTimePicker2.Text) & "))) "

        Dim com21 As String = com1 & com11 & com13 & com12
        Dim com2 As String = " (((Term=16 And PlanCode='179')  And (" & DOC_AY("4") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com31 As String = " ((Term=16 And PlanCode='179')  And (" & DOC_AY("8") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com14 As String = " ((Term=16 And PlanCode='179')  And (" & DOC_AY("12") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("12") & " <= " & DTD(DateTimePicker2.Text) & "))) "

        Dim com32 As String = com2 & com31 & com14
        Dim com4 As String = " (((Term=12 And PlanCode='179')  And (" & DOC_AY("4") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com51 As String = " ((Term=12 And PlanCode='179')  And (" & DOC_AY("8") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTimePicker2.Text) & "))) "

        Dim com42 As String = com4 & com51

        ' Each term group is already closed on its own, so the outer parentheses only join three
        ' complete groups with OR.
        Return " (" & com21 & " OR " & com32 & " OR " & com42 & ") "
    End Function
    ''' <summary>
    ''' Plan 196 tests arguments 3, 6 and 9, in the same grouped form.
    ''' </summary>
    Private Function PLan_196() As String
        Dim com2 As String = " (((PlanCode='196')  And (" & DOC_AY("3") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("3") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com3 As String = " ((PlanCode='196')  And (" & DOC_AY("6") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("6") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com4 As String = " ((PlanCode='196')  And (" & DOC_AY("9") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("9") & " <= " & DTD(DateTimePicker2.Text) & "))) "
        Return com2 & com3 & com4
    End Function
    ''' <summary>
    ''' Here the arguments are the text (Term-3), (Term-2) and (Term-1) rather than fixed numbers,
    ''' so each row is tested at the three points just before its own Term instead of at set
    ''' positions.
    ''' </summary>
    Private Function PLan_103() As String
        Dim com1 As String = " (((PlanCode='103')  And (" & DOC_AY("(Term-3)") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("(Term-3)") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com2 As String = " ((PlanCode='103')  And (" & DOC_AY("(Term-2)") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("(Term-2)") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        Dim com3 As String = " ((PlanCode='103')  And (" & DOC_AY("(Term-1)") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("(Term-1)") & " <= " & DTD(DateTimePicker2.Text) & "))) "
        Return com1 & com2 & com3
    End Function
    ''' <summary>
    ''' Joins every plan fragment with OR inside one pair of parentheses, so a row passes if its own
    ''' plan's rule passes. Each fragment reads the pickers when called, so the condition reflects
    ''' the range shown at call time.
    ''' </summary>
    Private Function SB_PlanList() As String
        Return "(" & PLan_820_75_125_128_156_160_192() & " OR " & PLan_821_93_126_157_76() & " OR " & PLan_124_155_74_192() & " OR " & PLan_123_154_73() & " OR " & PLan_816_175() & " OR " & PLan_106_107_108() & " OR " & PLan_113() & " OR " & PLan_174() & " OR " & PLan_179() & " OR " & PLan_196() & " OR " & PLan_103() & ")"
    End Function
#End Region
#Region "Form load"
    ''' <summary>
    ''' Shows Panel1; Button2 hides it again, and Button3 hides it before running a report.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel1.Visible = True
    End Sub

    ''' <summary>
    ''' The If blocks are separate rather than ElseIf, but ReportType holds one value, so at most
    ''' one branch runs. An unknown code keeps the designer title and controls and still reaches the
    ''' agent list, columns and timer below.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ReportType.Equals("1") Then
            reportlbl.Text = "Premium Due Statement"
            ' Presets the range to the current month, first day then last day; MonthDate is called
            ' once for each picker.
            DateTimePicker1.Text = MonthDate()(0)
            DateTimePicker2.Text = MonthDate()(1)
            commissionPnl.Visible = True
        End If

        If ReportType.Equals("2") Then
            reportlbl.Text = "Outstanding Statement"
            ' Reports that take no date range hide PanelDate instead of presetting it.
            PanelDate.Visible = False
        End If

        If ReportType.Equals("3") Then
            reportlbl.Text = "Lapsed Policy Statement"
            PanelDate.Visible = False
        End If
        If ReportType.Equals("4") Then
            reportlbl.Text = "Current Month Lapsed"
            PanelDate.Visible = False
        End If
        If ReportType.Equals("5") Then
            reportlbl.Text = "Multiple Due"
            PanelDate.Visible = False
        End If
        If ReportType.Equals("6") Then
            reportlbl.Text = "Policy Register"
            DateTimePicker1.Text = MonthDate()(0)
            DateTimePicker2.Text = MonthDate()(1)
        End If

        If ReportType.Equals("7") Then
            reportlbl.Text = "Servival Benefits Due"
            DateTimePicker1.Text = MonthDate()(0)
            DateTimePicker2.Text = MonthDate()(1)
        End If

        If ReportType.Equals("8") Then
            reportlbl.Text = "Maturity Due Statement"
            DateTimePicker1.Text = MonthDate()(0)
            DateTimePicker2.Text = MonthDate()(1)
        End If

        If ReportType.Equals("9") Then
            reportlbl.Text = "Reduced Paid Up List"
            PanelDate.Visible = False
        End If
        If ReportType.Equals("10") Then
            reportlbl.Text = "Paid Up List"
            PanelDate.Visible = False
        End If

        If ReportType.Equals("11") Then
            reportlbl.Text = "Inforce Policies List"
            PanelDate.Visible = False
        End If

        If ReportType.Equals("12") Then
            reportlbl.Text = "New Business"
            ' Mid works on the Date converted to text in the current culture, so the positions
            ' assume a dd/MM/yyyy layout. The range starts on 1 April, so a February date gives
            ' Month 2, below 4, and the start becomes 1 April of the previous year.
            Dim TodayDate As Date = Today
            Dim Day As Integer = Mid(TodayDate, 1, 2)
            Dim Month As Integer = Mid(TodayDate, 4, 2)
            Dim Year As Integer = Mid(TodayDate, 7, 4)
            If Month < 4 Then
                Year = Year - 1
            End If
            Dim fy As String = "01/04/" & Year
            DateTimePicker1.Text = fy
            DateTimePicker2.Text = TodayDate
            ' Both pickers are locked, so the range stays fixed from 1 April to today.
            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False
        End If

        If ReportType.Equals("13") Then
            reportlbl.Text = "Birth Day Due"
            DateTimePicker1.Text = MonthDate()(0)
            DateTimePicker2.Text = MonthDate()(1)
            ' Hides PanelOptions for the birthday and anniversary reports, which keep the month
            ' range.
            PanelOptions.Visible = False
        End If

        If ReportType.Equals("14") Then
            reportlbl.Text = "Marriage Anniversary Due"
            DateTimePicker1.Text = MonthDate()(0)
            DateTimePicker2.Text = MonthDate()(1)
            PanelOptions.Visible = False
        End If
        ' Runs for every code, after whichever branch above applied.
        FillAgeents(GDComboAgencyCode)
        AddColumns()


        ' Ticks every 500 ms, and each tick flips Totallbl, making it blink.
        Timer1.Interval = 500
        Timer1.Start()

    End Sub
#End Region


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Panel1.Visible = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' PictureBox2 is shown before the report call and hidden after it returns. Because the
        ' call runs in this handler on the UI thread, the hide waits until the report routine
        ' finishes.
        PictureBox2.Visible = True
        Panel1.Visible = False


        ' Dispatches on the same codes as the load handler, so a code's title and presets match
        ' the routine it runs here.
        If ReportType.Equals("1") Then
            DueReport()
        End If
        If ReportType.Equals("2") Then
            OutstandingReport()
        End If
        If ReportType.Equals("3") Then
            LapsedReport()
        End If
        If ReportType.Equals("4") Then
            CurrMonthLapsedReport()
        End If
        If ReportType.Equals("5") Then
            MultipleReport()
        End If

        If ReportType.Equals("6") Then
            PolicyRegister()
        End If

        If ReportType.Equals("7") Then
            SBDueReport()
        End If

        If ReportType.Equals("8") Then
            MaturityDueReport()
        End If
        If ReportType.Equals("9") Then
            ReducedPaidupReport()
        End If

        If ReportType.Equals("10") Then
            PaidupPoliciesReport()
        End If

        If ReportType.Equals("11") Then
            InforceReport()
        End If
        If ReportType.Equals("12") Then
            NBRegister()
        End If

        If ReportType.Equals("13") Then
            BirthDay()
        End If

        If ReportType.Equals("14") Then
            AnniDay()
        End If

        PictureBox2.Visible = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Totallbl.Visible = Not Totallbl.Visible
    End Sub

#Region "Month First date and Last date"
    ''' <summary>
    ''' Returns the current month's first and last dates as culture-formatted text, at index 0 and
    ''' 1.
    ''' </summary>
    Function MonthDate() As String()
        ' Keeps the date text from its third character on and prefixes 01, so it assumes a
        ' two-digit day at the start. With dd/MM/yyyy, the /MM/yyyy part stays and the day becomes
        ' 01.
        Dim todaydate As String = "01" & Mid(Today, 3, 8)
        Dim dt As DateTime = Now
        Dim monthLastDay As Int32 = DateTime.DaysInMonth(dt.Year, dt.Month) 'For finding of how many days have in on month
        ' The last day is DaysInMonth for the current year and month, for example 29 for February
        ' in a leap year. ToShortDateString formats it in the same culture as the first date.
        Dim lastDate As New DateTime(dt.Year, dt.Month, monthLastDay)
        Dim llastdate As String = lastDate.ToShortDateString
        Dim MonthFirstLastDay As String() = {todaydate, llastdate}
        Return MonthFirstLastDay
    End Function
#End Region

End Class
