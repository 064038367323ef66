' The main window shown after login: on load it asks Common for a registration code, starts two
' timers, sets the licence label, sizes and maximizes itself, reads downloaded NAV rows from a
' database, and hides the Login form. Almost every other handler just shows another form by name,
' and several menu items and buttons share a target. Items routed to ABC_New_Reports first set its
' ReportType so that one report form serves several menus. Three items open a PDF from the Other
' folder under the startup path, or show a message if it is missing. Closing this window exits the
' whole application.
Imports Perfect_Agent_Plus.Common
Imports System.IO
Partial Public Class PSAGENTMAIN
    Inherits System.Windows.Forms.Form

    Private Sub CompanyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CompanyToolStripMenuItem.Click
        BranchMaster.Show()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles this form's own FormClosing, so a user closing the main
    ''' window ends every open form.
    ''' </summary>
    Private Sub Intemation_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Not while Exit itself closes the forms: Mono's Application.Exit would call itself again.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    Private Sub PSAGENTMAIN_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim x As String() = UsersDetails()
        ' Today converts to a date-only string in the current culture's short date format, and
        ' that string is what GetRegCode receives below.
        Dim d As String = Today

        Dim usercode As String
        Dim COMPCODE As String = ""
        Dim RCODE As String = ""

        If d = "" Then
            d = Today
        End If
        ' The user code is taken from m, which holds values shared between forms.
        usercode = m.mainusercode
        ' The code requested here uses the user code, the date string from above and the literal
        ' "A", so a change of culture date format changes the date argument.
        RCODE = Common.GetRegCode(usercode, d, "A")
        ' Timer4 and Timer5 start before the label, sizing and database work, while Timer3 is only
        ' started at the end of navd.
        Timer4.Start()
        Timer5.Start()
        ShwCustomerName()

        NewKey()

        ' The explicit size, 20 pixels short of the primary screen in each direction, is the
        ' bounds the window uses when it is not maximized.
        Me.Width = (Screen.PrimaryScreen.Bounds.Width - 20)
        Me.Height = (Screen.PrimaryScreen.Bounds.Height - 20)
        MyBase.WindowState = FormWindowState.Maximized

        navd()

        ' Login is hidden rather than closed, so its instance stays alive behind this window.
        Login.Hide()


    End Sub

    ''' <summary>
    ''' Fills Label2 with the licensee: when CheckPerfect returns 1 the first element of OurCus is
    ''' used, so that array must have at least one element; any other return shows the product name.
    ''' </summary>
    Private Sub ShwCustomerName()
        If CheckPerfect() = 1 Then
            Dim x As String() = OurCus()
            Label2.Text = "Licence To :   " & x(0)
        Else
            Label2.Text = "Licence To :   " & "Perfect Agent Plus"
        End If
    End Sub

    ''' <summary>
    ''' Each tick stores the current time in a local d.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer4.Tick
        Dim d As Date
        d = Now
        ' Resetting the interval here means that from the second tick on the timer fires once a
        ' second, whatever interval it started with.
        Timer4.Interval = 1000
    End Sub
    Private Sub NewKey()
    End Sub

    ''' <summary>
    ''' Reads every row of NAVDOWNLOADED through a connection built from m.strConnXLDB and appends
    ''' one segment per row to stt.
    ''' </summary>
    Private Sub navd()

        Dim stt As String = ""


        ' Row order is whatever the database returns, since the query has no ORDER BY.
        Dim sql As String = "select * from  NAVDOWNLOADED"

        ' A new connection object is made on each call, so the open-state check below only matters
        ' if that changes.
        Dim dbcon = New OleDb.OleDbConnection(m.strConnXLDB)


        If dbcon.State = ConnectionState.Open Then dbcon.Close()
        dbcon.Open()
        Dim com = New OleDb.OleDbCommand(sql, dbcon)

        Dim r As OleDb.OleDbDataReader = com.ExecuteReader()
        While r.Read

            ' Each row adds "PlanName (PlanCode) FundType : NAV | "; a row Growth, 101, Debt, 12.5
            ' gives "Growth (101) Debt : 12.5 | ", and an empty table leaves stt as "".
            stt = stt & r.Item("PlanName")
            stt = stt & " (" & r.Item("PlanCode")
            stt = stt & ") " & r.Item("FundType")
            stt = stt & " : " & r.Item("NAV") & " | "

        End While
        dbcon.Close()
        ' If opening the connection or running the reader throws, the exception leaves Load before
        ' this line and Timer3 is never started.
        Timer3.Start()

    End Sub
    ''' <summary>
    ''' Button8, QuickPaymentToolStripMenuItem1 and ToolStripMenuItem7 all open NOPU.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click
        NOPU.Show()
    End Sub

    Private Sub QuickPaymentToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles QuickPaymentToolStripMenuItem1.Click
        NOPU.Show()
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        AgentMaster.Show()
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem7.Click
        NOPU.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        SearchPolicyInRange.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        NewSinglePlan.Show()
    End Sub

    ''' <summary>
    ''' Setting TopLevel to False turns the form into a child control, so it only appears once it
    ''' sits in some container's Controls collection.
    ''' </summary>
    Private Sub OpenForm(ByVal f As Form)

        f.TopLevel = False
        f.Show()

    End Sub

    ''' <summary>
    ''' Button5 and SettingToolStripMenuItem1 both open Intemation.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        Intemation.Show()
    End Sub

    ''' <summary>
    ''' Button9 and ImportToolStripMenuItem1 both open Policy_Status.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button9.Click
        Policy_Status.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        ' ReportType is set before Show so the value is in place when the form appears: Button2
        ' and Items use "1", Sales "2", Account "3", Expense "4" and Estimate "5".
        ABC_New_Reports.ReportType = "1"

        ABC_New_Reports.Show()
    End Sub

    Private Sub ItemsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ItemsToolStripMenuItem.Click
        ABC_New_Reports.ReportType = "1"

        ABC_New_Reports.Show()
    End Sub

    Private Sub SpecialPlanPresentationsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SpecialPlanPresentationsToolStripMenuItem.Click
        NewSinglePlan.Show()
    End Sub

    Private Sub LicFormsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LicFormsToolStripMenuItem.Click
        Licforms.Show()
    End Sub

    Private Sub ImportToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportToolStripMenuItem1.Click
        Policy_Status.Show()
    End Sub
    ''' <summary>
    ''' Button4 and BackupToolStripMenuItem1 both open Performance.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        Performance.Show()
    End Sub

    Private Sub ExpenseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpenseToolStripMenuItem.Click


    End Sub

    Private Sub CategoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CategoryToolStripMenuItem.Click
        CustomerMaster2.Show()
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem15.Click
        NewLSM.Show()
    End Sub

    Private Sub SalesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalesToolStripMenuItem.Click
        ABC_New_Reports.ReportType = "2"
        ABC_New_Reports.Show()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem4.Click
        OLFUPUpdate.Show()
    End Sub

    Private Sub ComboPlanPresentationsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ComboPlanPresentationsToolStripMenuItem.Click
        NewSelfMixPlan.Show()
    End Sub



    ''' <summary>
    ''' Opens the bonus rate PDF shipped under the Other folder beside the executable.
    ''' </summary>
    Private Sub BonusRateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BonusRateToolStripMenuItem.Click


        Dim fp(0) As String
        ' String.Concat over this one-element array returns that element, so the existence check
        ' below uses exactly this backslash path.
        fp(0) = (System.Windows.Forms.Application.StartupPath + "\Other\Bonus 2017-18.pdf")
        If File.Exists(String.Concat(fp)) Then

            ' The same file is opened with forward slashes, which Windows accepts as separators,
            ' and Process.Start is given the document path itself rather than a viewer program.
            System.Diagnostics.Process.Start(Application.StartupPath + "/Other/Bonus 2017-18.pdf")

        Else
            ' A missing file only shows this message and throws nothing.
            MsgBox("File Not Found...")
        End If

    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem16.Click
        PremiumCalculation.Show()
    End Sub

    Private Sub QuickPaymentToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles QuickPaymentToolStripMenuItem2.Click
        STATUS.Show()
    End Sub

    Private Sub AccountToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AccountToolStripMenuItem.Click
        ABC_New_Reports.ReportType = "3"
        ABC_New_Reports.Show()

    End Sub

    Private Sub BackupToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BackupToolStripMenuItem1.Click
        Performance.Show()
    End Sub

    Private Sub JeevanSeltavexToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles JeevanSeltavexToolStripMenuItem.Click
        seltavex189.Show()
    End Sub

    ''' <summary>
    ''' Same check-then-open pattern as the bonus rate item, for the club membership rules PDF.
    ''' </summary>
    Private Sub ClubMembershipRulesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClubMembershipRulesToolStripMenuItem.Click

        Dim fp(0) As String
        fp(0) = (System.Windows.Forms.Application.StartupPath + "\Other\Club Membership Rules and Benefits.pdf")
        If File.Exists(String.Concat(fp)) Then

            System.Diagnostics.Process.Start(Application.StartupPath + "/Other/Club Membership Rules and Benefits.pdf")

        Else
            MsgBox("File Not Found...")
        End If

    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem17.Click
        LFC.Show()
    End Sub

    Private Sub GSTRateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GSTRateToolStripMenuItem.Click
        ProposalMaster.Show()
    End Sub

    Private Sub QuickRecieptToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles QuickRecieptToolStripMenuItem2.Click
        NAV.Show()
    End Sub

    Private Sub ExpenseToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpenseToolStripMenuItem1.Click

        ABC_New_Reports.ReportType = "4"
        ABC_New_Reports.Show()

    End Sub

    Private Sub SettingToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SettingToolStripMenuItem1.Click
        Intemation.Show()
    End Sub

    Private Sub JeevanShantiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles JeevanShantiToolStripMenuItem.Click
        P850.Show()
    End Sub

    Private Sub ClubMembershipBenefitsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClubMembershipBenefitsToolStripMenuItem.Click
        Clubbenefits.Show()
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem18.Click
        ShowMoneyBackRevivals.Show()
    End Sub

    Private Sub WaiterMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WaiterMasterToolStripMenuItem.Click

        POLICY_MASTER.Show()


    End Sub

    Private Sub ExpanseToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpanseToolStripMenuItem1.Click
        DocL.Show()
    End Sub

    Private Sub EstimateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EstimateToolStripMenuItem.Click
        ABC_New_Reports.ReportType = "5"
        ABC_New_Reports.Show()
    End Sub

    Private Sub JeevanArogya904ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles JeevanArogya904ToolStripMenuItem.Click
        Jeevan_Aarogya.Show()
    End Sub

    Private Sub OnlinePaymentToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OnlinePaymentToolStripMenuItem.Click
        TotalLapsed.Show()
    End Sub

    ''' <summary>
    ''' Same check-then-open pattern, for the non-resident Indians PDF.
    ''' </summary>
    Private Sub InsuranceToNonResidentIndiansToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InsuranceToNonResidentIndiansToolStripMenuItem.Click
        Dim fp(0) As String
        fp(0) = (System.Windows.Forms.Application.StartupPath + "\Other\NonResidentIndians.pdf")
        If File.Exists(String.Concat(fp)) Then

            System.Diagnostics.Process.Start(Application.StartupPath + "/Other/NonResidentIndians.pdf")

        Else
            MsgBox("File Not Found...")
        End If
    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem19.Click
        BackDateOld.Show()
    End Sub

    Private Sub FamilyMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FamilyMasterToolStripMenuItem.Click
        frmFamily.Show()
    End Sub

    Private Sub PurchaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PurchaseToolStripMenuItem.Click
        DNAV.Show()
    End Sub
End Class
