' Drives the main menu window. A menu item or group button stores a group number in tickandtack,
' writes up to fourteen captions onto the slot buttons Button11 to Button24, and slides the slot
' panel into view. A click on a slot button then reads tickandtack to decide which form to open,
' and nearly every such click first slides the panel back out. Loading starts the clock and banner
' timers, fills in the licence line, checks the policy table for existing rows and hides the login
' window. A few helpers each open their own OleDb connection from strConnAgent, run one query and
' close it again.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Imports System.IO
Imports System.Math
Imports system.Xml

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Position in the six-picture banner cycle run by Timer5_Tick. It holds 0 to 5 and starts at
    ''' 0, so the first tick shows PictureBox2's image.
    ''' </summary>
    Dim imagechange As Integer

    ''' <summary>
    ''' Shows the licence line set by ShwCustomerName.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Refreshes the date and time in Label3, once a second after its first tick.
    ''' </summary>
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Banner picture. Timer5 swaps in the images of PictureBox2 to PictureBox7 one after another;
    ''' those six boxes only serve as image sources.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Hosts forms embedded by OpenForm, and is resized to match each one.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel


    ''' <summary>
    ''' Seventh slot button. tickandtack, set by the last group chosen, picks the action. A value
    ''' outside 1 to 10, as before any group is chosen, does nothing and leaves the panel where it
    ''' is.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        If tickandtack = 1 Then
            backSldPanel()
            CreateCompany.Show()

        ElseIf tickandtack = 2 Then
            backSldPanel()
            STATUS.Show()
        ElseIf tickandtack = 3 Then
            backSldPanel()
            ' The report number matches the slot's place among Button11 to Button24, so this
            ' seventh slot asks for report "7". ReportType is set before Show, so the value is
            ' already in place when the form appears.
            ABC_New_Reports.ReportType = "7"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()
            Mainpr.Show()
        ElseIf tickandtack = 5 Then
            Bonusrate.Show()
            backSldPanel()
        ElseIf tickandtack = 6 Then
            frmFinPlanSheet7.Show()
            backSldPanel()
        ElseIf tickandtack = 7 Then
            backSldPanel()
            CBonusRate.Show()

        ElseIf tickandtack = 8 Then
            backSldPanel()
            E_Doc.Show()
        ElseIf tickandtack = 9 Then
            backSldPanel()
            Medical.Show()
        ElseIf tickandtack = 10 Then
            backSldPanel()
            MoneyBackWithPension821.Show()
        End If


    End Sub

    ''' <summary>
    ''' Eighth slot, dispatched by group like Button17_Click. Group 2 passes "" as its eighth
    ''' caption, so the button is hidden there and that branch only moves the panel.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        If tickandtack = 1 Then
            backSldPanel()
            SubAgent.Show()
        ElseIf tickandtack = 2 Then
            backSldPanel()

        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "8"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()
            Comparision.Show()

        ElseIf tickandtack = 5 Then
            PlanParameter.Show()
            backSldPanel()
        ElseIf tickandtack = 6 Then
            frmFinPlanSheet8.Show()
            backSldPanel()
        ElseIf tickandtack = 7 Then
            backSldPanel()
            Registration.Show()
        ElseIf tickandtack = 8 Then
            backSldPanel()
            CLUBmember.Show()
        ElseIf tickandtack = 9 Then
            backSldPanel()
            Otherpolicylatefee.Show()
        ElseIf tickandtack = 10 Then
            backSldPanel()
            SO814815.Show()

        End If

    End Sub

    ''' <summary>
    ''' Ninth slot. Groups 2, 4, 5 and 9 pass "" for this position, so in those groups the button is
    ''' hidden and the branch only moves the panel.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        If tickandtack = 1 Then
            backSldPanel()
            Loan.Show()
        ElseIf tickandtack = 2 Then
            backSldPanel()

        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "9"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()

        ElseIf tickandtack = 5 Then
            backSldPanel()
        ElseIf tickandtack = 6 Then
            frmFinPlanSheet5A.Show()
            backSldPanel()
        ElseIf tickandtack = 7 Then

            backSldPanel()
            ForAndroid.Show()


        ElseIf tickandtack = 8 Then
            backSldPanel()
            LSMCalculator.Show()

        ElseIf tickandtack = 9 Then
            backSldPanel()

        ElseIf tickandtack = 10 Then
            backSldPanel()
            HigherRiskCover.Show()

        End If
    End Sub

    ''' <summary>
    ''' Tenth slot. Groups 2, 4, 5, 9 and 10 leave this caption empty, so in those groups the branch
    ''' does nothing beyond moving the panel.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        If tickandtack = 1 Then
            backSldPanel()
            partpayment.Show()
        ElseIf tickandtack = 2 Then
            backSldPanel()

        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "10"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()

        ElseIf tickandtack = 5 Then
            backSldPanel()
        ElseIf tickandtack = 6 Then
            frmFinPlanSheet11.Show()
            backSldPanel()
        ElseIf tickandtack = 7 Then
            backSldPanel()

            ImportText.Show()
        ElseIf tickandtack = 8 Then
            backSldPanel()
            Partpaymentreport.Show()
        ElseIf tickandtack = 9 Then
            backSldPanel()

        ElseIf tickandtack = 10 Then
            backSldPanel()

        End If
    End Sub

    ''' <summary>
    ''' Eleventh slot. Only group 3, which asks for report "11", and group 7 open a form here.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        If tickandtack = 1 Then
            backSldPanel()

        ElseIf tickandtack = 2 Then
            backSldPanel()

        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "11"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()

        ElseIf tickandtack = 5 Then
            backSldPanel()

        ElseIf tickandtack = 6 Then
            backSldPanel()

        ElseIf tickandtack = 7 Then
            backSldPanel()
            DataFromServer.Show()

        ElseIf tickandtack = 8 Then
            backSldPanel()

        ElseIf tickandtack = 9 Then
            backSldPanel()

        ElseIf tickandtack = 10 Then
            backSldPanel()

        End If
    End Sub

    ''' <summary>
    ''' Twelfth slot. Group 3 asks for report "12"; group 1 opens an accounts form.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If tickandtack = 1 Then
            backSldPanel()
            Accountran.Show()
        ElseIf tickandtack = 2 Then
            backSldPanel()

        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "12"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()

        ElseIf tickandtack = 5 Then
            backSldPanel()

        ElseIf tickandtack = 6 Then
            backSldPanel()

        ElseIf tickandtack = 7 Then
            backSldPanel()

        ElseIf tickandtack = 8 Then
            backSldPanel()

        ElseIf tickandtack = 9 Then
            backSldPanel()

        ElseIf tickandtack = 10 Then
            backSldPanel()
            GS06.Show()

        End If
    End Sub

    ''' <summary>
    ''' Thirteenth slot. Group 3 is the only group with a thirteenth caption, so in every other
    ''' group the button is hidden.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        If tickandtack = 1 Then
            backSldPanel()

        ElseIf tickandtack = 2 Then
            backSldPanel()

        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "13"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()

        ElseIf tickandtack = 5 Then
            backSldPanel()

        ElseIf tickandtack = 6 Then
            backSldPanel()

        ElseIf tickandtack = 7 Then
            backSldPanel()

        ElseIf tickandtack = 8 Then
            backSldPanel()

        ElseIf tickandtack = 9 Then
            backSldPanel()

        ElseIf tickandtack = 10 Then
            backSldPanel()

        End If
    End Sub

    ''' <summary>
    ''' Fourteenth and last slot. As with the thirteenth, only group 3 gives it a caption, here
    ''' asking for report "14".
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If tickandtack = 1 Then
            backSldPanel()
        ElseIf tickandtack = 2 Then
            backSldPanel()

        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "14"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()

        ElseIf tickandtack = 5 Then
            backSldPanel()

        ElseIf tickandtack = 6 Then
            backSldPanel()

        ElseIf tickandtack = 7 Then
            backSldPanel()

        ElseIf tickandtack = 8 Then
            backSldPanel()

        ElseIf tickandtack = 9 Then
            backSldPanel()

        ElseIf tickandtack = 10 Then
            backSldPanel()

        End If
    End Sub



    ''' <summary>
    ''' Closes the slot panel without opening anything.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        backSldPanel()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Group 1. tickandtack must be set before the panel appears, because the slot handlers read it
    ''' only when clicked.
    ''' </summary>
    Private Sub MasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MasterToolStripMenuItem.Click
        tickandtack = 1
        buttonNameVis("Agent Master", "Branch Master", "Client Master", "Proposal Master", "Policy Master", "Family master", "Company Master", "Sub Agent Master", "Loan Detail", "Part Payment", "Account Detail", "Account Transaction", "", "")
        SldPanel()
    End Sub

    Private Sub OnlineFeaturesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineFeaturesToolStripMenuItem.Click
        tickandtack = 2
        buttonNameVis("Online Policy Update", "Branch Locator", "Doctor Locator", "Current NAV", "Pan Card Locator", "NAV Update", "Agent Policy Status", "", "", "", "", "", "", "")
        SldPanel()
    End Sub

    Private Sub PersonalReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersonalReportsToolStripMenuItem.Click
        tickandtack = 3
        ' Group 3 is the only group that fills all fourteen slots; each of its slots opens the
        ' report form with its own number.
        buttonNameVis("Premium Due Statement", "Outstanding Statement", "Lapsed Policy Statement", "Current Month Lapsed", "Multiple Due", "Policy Register", "Servival Benefits Due", "Maturity Due Statement", "Reduced Paid Up List", "Paid Up List", "Inforce Policies List", "New Business", "Birth Day Due", "Marriage Anniversary Due")
        SldPanel()
    End Sub

    Private Sub PlanPresentationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlanPresentationsToolStripMenuItem.Click
        tickandtack = 4
        ' Fifteen captions are passed here. buttonNameVis reads only the first fourteen, so the
        ' last "" never reaches a button.
        buttonNameVis("Special Plan Presentations", "Combo Plan Presentations", "Jeevan Seltavex", "850-Jeevan Shanti", "Jeevan Arogya (904)", "V. P. B. Y. (828)", "Discontinue Plans", "Plan Comparison", "", "", "", "", "", "", "")
        SldPanel()
    End Sub

    Private Sub MasterListingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MasterListingsToolStripMenuItem.Click
        tickandtack = 5
        buttonNameVis("Lic Forms", "Bonus Rate", "Club Membership Rules", "Club Membership Benefits", "Insurance To Non-Resident Indians", "Non Medical Special Scheme", "E-Circular", "Plan Parameters", "", "", "", "", "", "")
        SldPanel()
    End Sub

    ''' <summary>
    ''' Sets group 6 with exactly the same captions as Button63_Click.
    ''' </summary>
    Private Sub CalculatorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tickandtack = 6
        buttonNameVis("EMI Calculator", "EMI Interest Calculator", "Single Deposit Fix Pension", "Fix Duration Pension", "Life Time Pension", "Life Time Pension II", "Present Value", "Present Value II", "Maturity Value of a Fixed Deposit", "Human Life Value", "", "", "", "")
        SldPanel()
    End Sub


    ''' <summary>
    ''' Group 8 shows ten captions, so slots 11 to 14 are hidden.
    ''' </summary>
    Private Sub CustomerServicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerServicesToolStripMenuItem.Click
        tickandtack = 8
        buttonNameVis("Search Policy Details", "OffLine F.U.P. Update", "Bussiness Performance", "Intimations", "Changed Policies Status", "Premium Calendar", "E-Documents", "Club Membership Eligibility", "Update Maturity Date", "Part Payment Report", "", "", "", "")
        SldPanel()
    End Sub

    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button62.Click
        tickandtack = 7
        ' Group 7 shows eleven captions, so slots 12 to 14 are hidden.
        buttonNameVis("Reset Password", "Delete All Data", "Import Lic CD Data", "Import Data From Excel Sheet", "Web Setting", "Logo Setting", "Bonus Rate", "Online Registration", "Agent Policy Data Upload", "Policy Data From Text File", "Data From Server", "", "", "")
        SldPanel()
    End Sub

    Private Sub Button61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button61.Click
        tickandtack = 9
        ' Group 9 shows eight captions; slots 9 to 14 are hidden.
        buttonNameVis("Loan,Surrender,Maturity Calculator", "Premium Calculator", "Late-Fee/Revival Calculator", "Money Back Revival Calculator", "Back Date Interest ", "Calculator Earnings", "Medical Requirement", "Other Policy Late-Fee/Revival", "", "", "", "", "", "")
        SldPanel()
    End Sub

    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        tickandtack = 10
        ' Group 10 shows nine captions; slots 10 to 14 are hidden.
        buttonNameVis("Retirement-I (814)", "Retirement-II (815)", "Jeevan Kiran (814)", "Child Education (814)", "Child Future (815)", "Money Back + Pension I", "Money Back + Pension II", "Long Life Pension", "Higher Risk Cover", "", "", "", "", "")
        SldPanel()
    End Sub

    Private Sub Button63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button63.Click
        tickandtack = 6
        buttonNameVis("EMI Calculator", "EMI Interest Calculator", "Single Deposit Fix Pension", "Fix Duration Pension", "Life Time Pension", "Life Time Pension II", "Present Value", "Present Value II", "Maturity Value of a Fixed Deposit", "Human Life Value", "", "", "", "")
        SldPanel()
    End Sub

    ''' <summary>
    ''' Marquee for Label1. Each tick moves the first character to the end, so "ABC " becomes "BC
    ''' A". The designer's interval applies only to the first tick; every later tick is 150 ms
    ''' apart. Label1 must hold at least one character, or Substring(1, -1) throws.
    ''' </summary>
    Private Sub Time3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Interval = 150
        Label1.Text = Label1.Text.Substring(1, Label1.Text.Length - 1) + Label1.Text.Substring(0, 1)
    End Sub


    ''' <summary>
    ''' Login opens Main. The steps are those of PSAGENTMAIN_Load: clock and banner timers, the
    ''' licence holder, the window size, the NAV ticker, and last the Login window is hidden.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer4.Start()
        Timer5.Start()
        ShwCustomerName()
        ' Runs during load, so Form1 and olddata can appear before Main itself is shown.
        PolicyMasterOld()

        NewKey()

        ' Setting the size before maximizing makes it the size the window returns to when
        ' restored.
        Me.Width = (Screen.PrimaryScreen.Bounds.Width - 20)
        Me.Height = (Screen.PrimaryScreen.Bounds.Height - 20)
        MyBase.WindowState = FormWindowState.Maximized

        navd()
        ' Single throws unless the form holds exactly one MdiClient, so the form must stay an MDI
        ' container. Hiding that client area lets the form's own panels and pictures show.
        Controls.OfType(Of MdiClient)().Single().Visible = False

        Login.Hide()
    End Sub

    ''' <summary>
    ''' NewFormMain and Login are only hidden, so closing the main menu ends the application.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Not while Exit itself closes the forms: Mono's Application.Exit would call itself again.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    ''' <summary>
    ''' Puts the captions of the picked group on the slot buttons Button11 to Button24, in that
    ''' order. A slot whose caption is "" is hidden.
    ''' </summary>
    Private Sub buttonNameVis(ByVal ParamArray captions() As String)
        ' The array order sets the slot numbers: captions(0) goes to Button11 and captions(6) to
        ' Button17. Every call must pass at least fourteen captions, or captions(i) throws
        ' IndexOutOfRangeException; any extra captions are ignored.
        Dim slots() As Button = {Button11, Button12, Button13, Button14, Button15, Button16, Button17, Button18, Button19, Button20, Button21, Button22, Button23, Button24}
        For i As Integer = 0 To slots.Length - 1
            slots(i).Text = captions(i)
            slots(i).Visible = (captions(i) <> "")
        Next
    End Sub

    ''' <summary>
    ''' Slides the slot panel (Panel2) in from its place left of the window.
    ''' </summary>
    Private Sub SldPanel()
        ' 3 and -283 are the two positions the panel switches between. BringToFront puts it above
        ' its sibling controls, so it shows over the banner and any embedded form.
        Panel2.Left = 3
        Panel2.BringToFront()
    End Sub

    ''' <summary>
    ''' Puts the slot panel back left of the window, where the designer keeps it.
    ''' </summary>
    Private Sub backSldPanel()
        Panel2.Left = -283
    End Sub

    Private Sub ShwCustomerName()
        ' Uses the first element of OurCus() when CheckPerfect() returns 1; any other result gets
        ' the fixed default text.
        If CheckPerfect() = 1 Then
            Dim Arr() As String = OurCus()
            Label2.Text = "Licence To :   " + Arr(0)
        Else

            Label2.Text = "Licence To :   Perfect Agent Plus"
        End If
    End Sub
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Dim dt As Date
        dt = Now
        ' Long day and month names and a 12-hour clock with seconds and AM/PM; runs of spaces in
        ' the pattern separate the date from the time. The interval is set after the first tick,
        ' so ticks come every 1000 ms from then on.
        Label3.Text = dt.ToString("dddd,  MMMM dd yyyy    h:mm:ss tt")
        Timer4.Interval = 1000
    End Sub
    ''' <summary>
    ''' Writes the decimal character code (AscW) of each character one after another, then keeps
    ''' every second digit of that string. Traced: "AB" gives "6566", and only the digit at position
    ''' 2, "5", is kept. With no declared type the result is returned as Object.
    ''' </summary>
    Private Function L1covert(ByVal stg As String)
        Dim S As String
        Dim i As Integer
        Dim cnt As Integer
        Dim strR, str1 As String
        str1 = stg
        strR = ""
        For cnt = 0 To str1.Length - 1
            strR = strR & AscW(Mid(str1, cnt + 1, 1))
        Next

        S = ""
        i = 0
        ' i cycles 1, 2, 1, 2... When it is 2, Mid takes the 1-based position cnt, so positions 2,
        ' 4, 6 and so on are kept up to length minus one. For an even-length digit string the last
        ' digit is therefore never taken.
        For cnt = 0 To strR.Length - 1
            If i = 2 Then S = S + Mid(strR, cnt, 1)
            If i = 2 Then i = 0
            i = i + 1
        Next
        Return S
    End Function

    Private Sub NewKey()


    End Sub
    Public Sub CheckKey()

    End Sub
    Public Sub MakeClose()

    End Sub

    ''' <summary>
    ''' The first tick uses the designer's interval and every later one 3000 ms. States 0 to 5 show
    ''' PictureBox2 to PictureBox7 in turn; after 5 the cycle wraps to 0. Any other value of
    ''' imagechange changes nothing.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Timer5.Interval = 3000
        If imagechange = 0 Then
            PictureBox1.Image = PictureBox2.Image
            imagechange = 1
        ElseIf imagechange = 1 Then
            PictureBox1.Image = PictureBox3.Image
            imagechange = 2
        ElseIf imagechange = 2 Then
            PictureBox1.Image = PictureBox4.Image
            imagechange = 3
        ElseIf imagechange = 3 Then
            PictureBox1.Image = PictureBox5.Image
            imagechange = 4
        ElseIf imagechange = 4 Then
            PictureBox1.Image = PictureBox6.Image
            imagechange = 5
        ElseIf imagechange = 5 Then
            PictureBox1.Image = PictureBox7.Image
            imagechange = 0
        End If
    End Sub

    ''' <summary>
    ''' Embeds a form inside Panel1 instead of opening a separate window. TopLevel has to be False
    ''' before the form is added to Panel1.Controls, because a top-level form can't be a child
    ''' control. The panel is made visible and sized to the form so the whole form fits.
    ''' </summary>
    Private Sub OpenForm(ByVal f As Form)
        Panel1.Visible = True
        Panel1.Height = f.Height
        Panel1.Width = f.Width
        f.TopLevel = False
        Panel1.Controls.Add(f)
        f.Show()
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        backSldPanel()
        ' The only handler here that embeds its form through OpenForm.
        OpenForm(NewSinglePlan)
    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        backSldPanel()
        NOPU.Show()
    End Sub

    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click
        backSldPanel()
        SearchPolicyInRange.Show()
    End Sub

    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        backSldPanel()
        Intemation.Show()
    End Sub

    Private Sub Button59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button59.Click
        PolicyCalender.Show()
    End Sub

    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click
        backSldPanel()
        Policy_Status.Show()
    End Sub

    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button56.Click
        backSldPanel()
        ' Asks for report "1" through the same ReportType-then-Show order as the slot buttons.
        ABC_New_Reports.ReportType = "1"
        ABC_New_Reports.Show()
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        backSldPanel()
        NewSelfMixPlan.Show()

    End Sub

    Private Sub Button60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button60.Click

        backSldPanel()
        E_Doc.Show()
    End Sub

    ''' <summary>
    ''' Updates Term in TPRates for PlanNo 50 rows matching a premium term and age. OleDb binds ?
    ''' markers by position, not by the names passed to AddWithValue, so the three parameters must
    ''' stay in the order Term, PremTerm, Age. Example: PPTs 10 and Ages 30 set Term to 10 on PlanNo
    ''' 50 rows with PremTerm 10 and Age 30.
    ''' </summary>
    Private Sub UpdateAccountsFile(ByVal PPTs As Integer, ByVal Ages As Integer)
        Dim SqlStringDealer As String
        Dim cmdDealer As OleDbCommand
        Dim cnADONetDealer As OleDbConnection

        SqlStringDealer = "update TPRates set Term=?" & _
                          " where PremTerm=? And PlanNo =" & 50 & " And Age=?"

        cnADONetDealer = New OleDbConnection(strConnAgent)
        If cnADONetDealer.State = ConnectionState.Closed Then
            cnADONetDealer.Open()
        End If
        cmdDealer = New OleDbCommand(SqlStringDealer, cnADONetDealer)
        cmdDealer.Parameters.AddWithValue("@Term", PPTs)
        cmdDealer.Parameters.AddWithValue("@PremTerm", PPTs)
        cmdDealer.Parameters.AddWithValue("@Age", Ages)
        cmdDealer.ExecuteNonQuery()

        cnADONetDealer.Close()
        cnADONetDealer.Dispose()
        cnADONetDealer = Nothing

        cmdDealer.Dispose()
        cmdDealer = Nothing

    End Sub
    Private Sub Button64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button64.Click
        UpdateSoft.Show()
    End Sub

    ''' <summary>
    ''' Maps "" to "0" and returns any other text unchanged. In VB, Nothing compares equal to "", so
    ''' Nothing also gives "0". With no declared type the result is returned as Object.
    ''' </summary>
    Private Function cheknull(ByVal a As String)

        If a = "" Then
            a = "0"
        Else
            a = a
        End If
        Return a
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(SecondSt)
    End Sub


    ''' <summary>
    ''' Counts the rows in PolicyMaster. When there are any, it shows Form1 and olddata; an empty
    ''' table shows nothing. It opens and closes its own connection.
    ''' </summary>
    Private Sub PolicyMasterOld()
        Dim cnADONetStatus As OleDbConnection
        cnADONetStatus = New OleDbConnection(strConnAgent)
        If cnADONetStatus.State = ConnectionState.Closed Then
            cnADONetStatus.Open()
        End If
        Dim cmdStatus As OleDbCommand
        Dim drpStatus As OleDbDataReader
        Dim tmpstatus As Integer
        Dim quer(0) As String
        quer(0) = "select count(*) from  PolicyMaster"

        cmdStatus = New OleDbCommand(quer(0), cnADONetStatus)
        drpStatus = cmdStatus.ExecuteReader()

        If drpStatus.Read Then
            tmpstatus = CInt("" & drpStatus.Item(0))
            If tmpstatus = 0 Then
            Else
                Form1.Show()
                olddata.Show()
            End If
        End If

        drpStatus.Close()
        drpStatus = Nothing
        cmdStatus.Dispose()
        cmdStatus = Nothing
        cnADONetStatus.Close()
        cnADONetStatus.Dispose()
        cnADONetStatus = Nothing
    End Sub

    ''' <summary>
    ''' Returns True when the AgentProfile table has at least one row. Assigning to the function
    ''' name sets the return value, and if Read yields no row the function keeps its default of
    ''' False.
    ''' </summary>
    Private Function AgentProfile() As Boolean
        Dim cnADONetStatus As OleDbConnection
        cnADONetStatus = New OleDbConnection(strConnAgent)
        If cnADONetStatus.State = ConnectionState.Closed Then
            cnADONetStatus.Open()
        End If
        Dim cmdStatus As OleDbCommand
        Dim drpStatus As OleDbDataReader
        Dim tmpstatus As Integer

        Dim quer(0) As String
        quer(0) = "select count(*) from  AgentProfile"

        cmdStatus = New OleDbCommand(quer(0), cnADONetStatus)
        drpStatus = cmdStatus.ExecuteReader()

        If drpStatus.Read Then
            tmpstatus = CInt("" & drpStatus.Item(0))
            If tmpstatus = 0 Then
                AgentProfile = False
            Else

                AgentProfile = True

            End If
        End If

        drpStatus.Close()
        drpStatus = Nothing
        cmdStatus.Dispose()
        cmdStatus = Nothing
        cnADONetStatus.Close()
        cnADONetStatus.Dispose()
        cnADONetStatus = Nothing
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SBDue.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DdToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DdToolStripMenuItem.Click
        FrmDownload.Show()
    End Sub
End Class
