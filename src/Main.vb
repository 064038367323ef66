' Runs the main window's menu. One row of buttons serves up to ten menu sets: each Button1x_Click
' handler reads tickandtack and opens a different form, or a PDF shipped in the Other folder, for
' each value from 1 to 10. Every matched branch also calls backSldPanel, before or after showing
' its target. Paired hover and leave handlers swap each button between a teal background with
' white text and the reverse. navd reads the NAVDOWNLOADED table over OLE DB into one line of text
' in Label1, then starts Timer3 for the ticker.
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.IO
Imports System.Data.SQLite

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each button field in this group and the next one has a btnNNMouseHover and btnNNMouseLeave
    ''' pair below that recolours it. WithEvents is what lets a Handles clause, such as the one on
    ''' Button16_Click, attach to the field.
    ''' </summary>
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    ''' <summary>
    ''' Label1 holds the ticker line that navd builds from NAVDOWNLOADED.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' In this class, Timer3 is started only by navd, and only after Label1 already has non-empty
    ''' text.
    ''' </summary>
    Friend WithEvents Timer3 As System.Windows.Forms.Timer

    Friend WithEvents Button64 As System.Windows.Forms.Button
    Friend WithEvents Button63 As System.Windows.Forms.Button
    Friend WithEvents Button62 As System.Windows.Forms.Button
    Friend WithEvents Button61 As System.Windows.Forms.Button
    Friend WithEvents Button60 As System.Windows.Forms.Button
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button

    ''' <summary>
    ''' Each Button1x_Click handler reads this value to choose one of ten targets. Any value outside
    ''' 1 to 10, including the Integer default 0, matches no branch, so the click does nothing and
    ''' backSldPanel is not called.
    ''' </summary>
    Dim tickandtack As Integer
    ''' <summary>
    ''' Sets the resting look: teal background (RGB 57, 122, 126) with white text. It is the exact
    ''' reverse of btn16MouseHover, so the two handlers must change together or the button stays in
    ''' its hover colours after the pointer leaves.
    ''' </summary>
    Private Sub btn16MouseLeave(sender As Object, e As EventArgs)
        Button16.BackColor = Color.FromArgb(57, 122, 126)
        Button16.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    ''' <summary>
    ''' Swaps the two colours: white background with teal text.
    ''' </summary>
    Private Sub btn16MouseHover(sender As Object, e As EventArgs)
        Button16.BackColor = Color.FromArgb(255, 255, 255)
        Button16.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
#Region "FREEZE_vt_NAV"
    ''' <summary>
    ''' Buttons 17 and 18 use the same teal and white pair as Button16. Changing the RGB values in
    ''' one handler without its partner leaves the button mismatched.
    ''' </summary>
    Private Sub btn17MouseLeave(sender As Object, e As EventArgs)
        Button17.BackColor = Color.FromArgb(57, 122, 126)
        Button17.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn17MouseHover(sender As Object, e As EventArgs)
        Button17.BackColor = Color.FromArgb(255, 255, 255)
        Button17.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn18MouseLeave(sender As Object, e As EventArgs)
        Button18.BackColor = Color.FromArgb(57, 122, 126)
        Button18.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn18MouseHover(sender As Object, e As EventArgs)
        Button18.BackColor = Color.FromArgb(255, 255, 255)
        Button18.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
#End Region

#Region "speedy"
    ''' <summary>
    ''' Buttons 19 to 23 repeat the pattern. Each leave handler writes both BackColor and ForeColor,
    ''' so the button returns to its resting colours no matter which state it was in.
    ''' </summary>
    Private Sub btn19MouseLeave(sender As Object, e As EventArgs)
        Button19.BackColor = Color.FromArgb(57, 122, 126)
        Button19.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn19MouseHover(sender As Object, e As EventArgs)
        Button19.BackColor = Color.FromArgb(255, 255, 255)
        Button19.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn20MouseLeave(sender As Object, e As EventArgs)
        Button20.BackColor = Color.FromArgb(57, 122, 126)
        Button20.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn20MouseHover(sender As Object, e As EventArgs)
        Button20.BackColor = Color.FromArgb(255, 255, 255)
        Button20.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn21MouseLeave(sender As Object, e As EventArgs)
        Button21.BackColor = Color.FromArgb(57, 122, 126)
        Button21.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn21MouseHover(sender As Object, e As EventArgs)
        Button21.BackColor = Color.FromArgb(255, 255, 255)
        Button21.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn22MouseLeave(sender As Object, e As EventArgs)
        Button22.BackColor = Color.FromArgb(57, 122, 126)
        Button22.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn22MouseHover(sender As Object, e As EventArgs)
        Button22.BackColor = Color.FromArgb(255, 255, 255)
        Button22.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn23MouseLeave(sender As Object, e As EventArgs)
        Button23.BackColor = Color.FromArgb(57, 122, 126)
        Button23.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn23MouseHover(sender As Object, e As EventArgs)
        Button23.BackColor = Color.FromArgb(255, 255, 255)
        Button23.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub

#End Region
    ''' <summary>
    ''' Button24 and Button28 sit outside the regions but follow the same two-colour swap.
    ''' </summary>
    Private Sub btn24MouseLeave(sender As Object, e As EventArgs)
        Button24.BackColor = Color.FromArgb(57, 122, 126)
        Button24.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn24MouseHover(sender As Object, e As EventArgs)
        Button24.BackColor = Color.FromArgb(255, 255, 255)
        Button24.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn28MouseLeave(sender As Object, e As EventArgs)
        Button28.BackColor = Color.FromArgb(57, 122, 126)
        Button28.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn28MouseHover(sender As Object, e As EventArgs)
        Button28.BackColor = Color.FromArgb(255, 255, 255)
        Button28.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    ''' <summary>
    ''' Buttons 50 to 64 repeat the same swap. Any new button added to this set needs both a hover
    ''' and a leave handler, or it keeps whichever colours it last had.
    ''' </summary>
    Private Sub btn50MouseLeave(sender As Object, e As EventArgs)
        Button50.BackColor = Color.FromArgb(57, 122, 126)
        Button50.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn50MouseHover(sender As Object, e As EventArgs)
        Button50.BackColor = Color.FromArgb(255, 255, 255)
        Button50.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn51MouseLeave(sender As Object, e As EventArgs)
        Button51.BackColor = Color.FromArgb(57, 122, 126)
        Button51.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn51MouseHover(sender As Object, e As EventArgs)
        Button51.BackColor = Color.FromArgb(255, 255, 255)
        Button51.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn52MouseLeave(sender As Object, e As EventArgs)
        Button52.BackColor = Color.FromArgb(57, 122, 126)
        Button52.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn52MouseHover(sender As Object, e As EventArgs)
        Button52.BackColor = Color.FromArgb(255, 255, 255)
        Button52.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn53MouseLeave(sender As Object, e As EventArgs)
        Button53.BackColor = Color.FromArgb(57, 122, 126)
        Button53.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn53MouseHover(sender As Object, e As EventArgs)
        Button53.BackColor = Color.FromArgb(255, 255, 255)
        Button53.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn54MouseLeave(sender As Object, e As EventArgs)
        Button54.BackColor = Color.FromArgb(57, 122, 126)
        Button54.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn54MouseHover(sender As Object, e As EventArgs)
        Button54.BackColor = Color.FromArgb(255, 255, 255)
        Button54.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn56MouseLeave(sender As Object, e As EventArgs)
        Button56.BackColor = Color.FromArgb(57, 122, 126)
        Button56.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn56MouseHover(sender As Object, e As EventArgs)
        Button56.BackColor = Color.FromArgb(255, 255, 255)
        Button56.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn57MouseLeave(sender As Object, e As EventArgs)
        Button57.BackColor = Color.FromArgb(57, 122, 126)
        Button57.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn57MouseHover(sender As Object, e As EventArgs)
        Button57.BackColor = Color.FromArgb(255, 255, 255)
        Button57.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn58MouseLeave(sender As Object, e As EventArgs)
        Button58.BackColor = Color.FromArgb(57, 122, 126)
        Button58.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn58MouseHover(sender As Object, e As EventArgs)
        Button58.BackColor = Color.FromArgb(255, 255, 255)
        Button58.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn59MouseLeave(sender As Object, e As EventArgs)
        Button59.BackColor = Color.FromArgb(57, 122, 126)
        Button59.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn59MouseHover(sender As Object, e As EventArgs)
        Button59.BackColor = Color.FromArgb(255, 255, 255)
        Button59.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    ''' <summary>
    ''' These handlers only ever write the two fixed colours, so a button's hover state can never
    ''' drift from its resting colours.
    ''' </summary>
    Private Sub btn60MouseLeave(sender As Object, e As EventArgs)
        Button60.BackColor = Color.FromArgb(57, 122, 126)
        Button60.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn60MouseHover(sender As Object, e As EventArgs)
        Button60.BackColor = Color.FromArgb(255, 255, 255)
        Button60.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn61MouseLeave(sender As Object, e As EventArgs)
        Button61.BackColor = Color.FromArgb(57, 122, 126)
        Button61.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn61MouseHover(sender As Object, e As EventArgs)
        Button61.BackColor = Color.FromArgb(255, 255, 255)
        Button61.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn62MouseLeave(sender As Object, e As EventArgs)
        Button62.BackColor = Color.FromArgb(57, 122, 126)
        Button62.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn62MouseHover(sender As Object, e As EventArgs)
        Button62.BackColor = Color.FromArgb(255, 255, 255)
        Button62.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn63MouseLeave(sender As Object, e As EventArgs)
        Button63.BackColor = Color.FromArgb(57, 122, 126)
        Button63.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn63MouseHover(sender As Object, e As EventArgs)
        Button63.BackColor = Color.FromArgb(255, 255, 255)
        Button63.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    Private Sub btn64MouseLeave(sender As Object, e As EventArgs)
        Button64.BackColor = Color.FromArgb(57, 122, 126)
        Button64.ForeColor = Color.FromArgb(255, 255, 255)
    End Sub
    Private Sub btn64MouseHover(sender As Object, e As EventArgs)
        Button64.BackColor = Color.FromArgb(255, 255, 255)
        Button64.ForeColor = Color.FromArgb(57, 122, 126)
    End Sub
    ''' <summary>
    ''' Builds the ticker text in a local string and assigns it to Label1 only after every row has
    ''' been read. Label1 therefore never shows a partial list.
    ''' </summary>
    Private Sub navd()
        Dim text As String = ""
        Dim cn As OleDbConnection
        Dim rs As OleDbDataReader
        ' The loop reads the columns PlanName, PlanCode, FundType and NAV by name, so the table
        ' must have all four.
        Dim sql = "select * from  NAVDOWNLOADED"
        ' The connection string comes from m.strConnXLDB.
        cn = New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        ' If Open fails, nothing here catches the exception. It leaves navd, Label1 keeps its
        ' previous text and Timer3 is not started.
        cn.Open()
        rs = New OleDbCommand(sql, cn).ExecuteReader
        ' An empty table leaves the text empty, and the ticker stays still.
        Do While rs.Read()
            ' Each row adds one segment. A row with PlanName Alpha, PlanCode 12, FundType Debt and
            ' NAV 10.5 appends "Alpha (12) Debt : 10.5 | ", and every later row is appended
            ' directly after it.
            text = text & rs("PlanName")
            text = text & " (" & rs("PlanCode")
            text = text & ") " & rs("FundType")
            text = text & " : " & rs("NAV") & " | "
        Loop
        cn.Close()
        Label1.Width = 200
        Label1.Text = text
        Label1.Width = 200
        ' Timer3 is started only once the full text is in place, and only with text to scroll
        ' (its tick needs at least one character).
        If text <> "" Then
            Timer3.Start()
        End If


    End Sub
    ''' <summary>
    ''' The value of tickandtack decides what this button opens. For example, 1 opens AgentMaster, 3
    ''' opens the reports form with ReportType "1", and 10 shows Pen814.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If tickandtack = 1 Then
            ' Only this branch goes through OpenForm instead of calling Show on the form.
            OpenForm(AgentMaster)
            backSldPanel()
        ElseIf tickandtack = 2 Then
            ' These calls use the forms' default instances. Calling Show on a form that is already
            ' open brings back the same instance rather than creating a second one.
            NOPU.Show()
            backSldPanel()
        ElseIf tickandtack = 3 Then
            backSldPanel()
            ' ReportType is assigned before Show, so the value is already in place when the form
            ' appears. Buttons 11 to 16 pass "1" to "6" in this branch.
            ABC_New_Reports.ReportType = "1"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()
            NewSinglePlan.Show()
        ElseIf tickandtack = 5 Then
            backSldPanel()
            Licforms.Show()
        ElseIf tickandtack = 6 Then
            backSldPanel()
            frmCalEMI.Show()
        ElseIf tickandtack = 7 Then
            backSldPanel()
            SetPass.Show()
        ElseIf tickandtack = 8 Then
            backSldPanel()
            Policy_Status.Show()
        ElseIf tickandtack = 9 Then
            backSldPanel()
            NewLSM.Show()
        ElseIf tickandtack = 10 Then
            backSldPanel()
            Pen814.Show()

        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as Button11_Click. Here, tickandtack 3 sends ReportType "2", and 5 opens a
    ''' bundled PDF instead of a form.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If tickandtack = 1 Then
            backSldPanel()
            BranchMaster.Show()
        ElseIf tickandtack = 2 Then
            backSldPanel()
            BranchL.Show()
        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "2"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()
            NewSelfMixPlan.Show()
        ElseIf tickandtack = 5 Then
            ' The path is built as a one-element array. String.Concat of a single element returns
            ' that element, so filCAN is exactly this path.
            Dim filepath1(0) As String
            filepath1(0) = Application.StartupPath & "\Other\Bonus 2017-18.pdf"
            Dim filCAN As String = String.Concat(filepath1)
            ' The check uses backslashes and the launch uses forward slashes. Windows resolves
            ' both to the same file.
            If File.Exists(filCAN) Then
                ' Process.Start with a document path opens it in the program associated with .pdf,
                ' so a machine without one raises an error here.
                System.Diagnostics.Process.Start(Application.StartupPath & "/Other/" & "Bonus 2017-18" & ".pdf")
                backSldPanel()
            Else
                backSldPanel()
                ' backSldPanel runs before the message box appears, in both the success and the
                ' not-found branch.
                MsgBox("File Not Found...")
            End If
        ElseIf tickandtack = 6 Then
            backSldPanel()
            frmCalIntInEMI.Show()
        ElseIf tickandtack = 7 Then
            backSldPanel()
            ReFreshMain.Show()
        ElseIf tickandtack = 8 Then
            backSldPanel()
            OLFUPUpdate.Show()
        ElseIf tickandtack = 9 Then
            backSldPanel()
            PremiumCalculation.Show()
        ElseIf tickandtack = 10 Then
            backSldPanel()
            Pen815.Show()


        End If
    End Sub

    ''' <summary>
    ''' For tickandtack 3, this button passes ReportType "3". For 5, it opens the club membership
    ''' PDF.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If tickandtack = 1 Then
            backSldPanel()
            CustomerMaster2.Show()
        ElseIf tickandtack = 2 Then
            backSldPanel()
            DocL.Show()
        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "3"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            ' This branch shows its form first and calls backSldPanel afterwards. The order is not
            ' the same across branches.
            seltavex189.Show()
            backSldPanel()
        ElseIf tickandtack = 5 Then
            Dim filepath1(0) As String
            filepath1(0) = Application.StartupPath & "\Other\Club Membership Rules and Benefits.pdf"
            Dim filCAN As String = String.Concat(filepath1)
            ' As in the other PDF branches, existence is checked first, so a missing file produces
            ' a message instead of a launch error.
            If File.Exists(filCAN) Then
                System.Diagnostics.Process.Start(Application.StartupPath & "/Other/" & "Club Membership Rules and Benefits" & ".pdf")
                backSldPanel()
            Else
                backSldPanel()
                MsgBox("File Not Found...")
            End If
        ElseIf tickandtack = 6 Then
            frmFinPlanSheet13.Show()
            backSldPanel()
        ElseIf tickandtack = 7 Then
            backSldPanel()
            LICDATA.Show()
        ElseIf tickandtack = 8 Then
            backSldPanel()
            Performance.Show()
        ElseIf tickandtack = 9 Then
            backSldPanel()
            LFC.Show()
        ElseIf tickandtack = 10 Then
            backSldPanel()
            So814.Show()

        End If
    End Sub

    ''' <summary>
    ''' For tickandtack 3, this button passes ReportType "4". Value 5 shows Clubbenefits instead of
    ''' opening a PDF.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If tickandtack = 1 Then
            backSldPanel()
            ProposalMaster.Show()
        ElseIf tickandtack = 2 Then
            backSldPanel()
            NAV.Show()
        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "4"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()
            P850.Show()
        ElseIf tickandtack = 5 Then
            backSldPanel()
            Clubbenefits.Show()
        ElseIf tickandtack = 6 Then
            ' Like the other financial-sheet branches, this one shows the form before calling
            ' backSldPanel.
            frmFixDurationPension.Show()
            backSldPanel()
        ElseIf tickandtack = 7 Then
            backSldPanel()
            ImportExel.Show()
        ElseIf tickandtack = 8 Then
            backSldPanel()
            Intemation.Show()
        ElseIf tickandtack = 9 Then
            backSldPanel()
            ShowMoneyBackRevivals.Show()

        ElseIf tickandtack = 10 Then
            backSldPanel()
            ChildPlan814.Show()


        End If
    End Sub

    ''' <summary>
    ''' For tickandtack 3, this button passes ReportType "5". Value 5 opens NonResidentIndians.pdf.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If tickandtack = 1 Then
            backSldPanel()
            POLICY_MASTER.Show()
        ElseIf tickandtack = 2 Then
            backSldPanel()
            PanCard.Show()
        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "5"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()
            Jeevan_Aarogya.Show()
        ElseIf tickandtack = 5 Then
            Dim filepath1(0) As String
            filepath1(0) = Application.StartupPath & "\Other\NonResidentIndians.pdf"
            Dim filCAN As String = String.Concat(filepath1)
            ' If this file is absent, the user sees the generic "File Not Found..." message, which
            ' does not name the file.
            If File.Exists(filCAN) Then
                System.Diagnostics.Process.Start(Application.StartupPath & "/Other/" & "NonResidentIndians" & ".pdf")
                backSldPanel()
            Else
                backSldPanel()
                MsgBox("File Not Found...")
            End If

        ElseIf tickandtack = 6 Then
            frmFinPlanSheet2.Show()
            backSldPanel()
        ElseIf tickandtack = 7 Then
            backSldPanel()
            WebSetting.Show()
        ElseIf tickandtack = 8 Then
            backSldPanel()
            TotalLapsed.Show()
        ElseIf tickandtack = 9 Then
            backSldPanel()
            BackDateOld.Show()
        ElseIf tickandtack = 10 Then
            backSldPanel()
            ChildPlan815.Show()

        End If
    End Sub

    ''' <summary>
    ''' Button16 is the only button in this group whose field and hover handlers are declared in
    ''' this class. For tickandtack 3, it passes ReportType "6", and 5 opens NonMedical.pdf.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If tickandtack = 1 Then
            backSldPanel()
            frmFamily.Show()
        ElseIf tickandtack = 2 Then
            backSldPanel()
            DNAV.Show()
        ElseIf tickandtack = 3 Then
            backSldPanel()
            ABC_New_Reports.ReportType = "6"
            ABC_New_Reports.Show()
        ElseIf tickandtack = 4 Then
            backSldPanel()
            Varishthbimayozna.Show()
        ElseIf tickandtack = 5 Then
            Dim filepath1(0) As String
            filepath1(0) = Application.StartupPath & "\Other\NonMedical.pdf"
            Dim filCAN As String = String.Concat(filepath1)
            ' The file-name stem is written twice, in the check and in the launch. Renaming the
            ' PDF means changing both, or the check passes while the launch points elsewhere.
            If File.Exists(filCAN) Then
                System.Diagnostics.Process.Start(Application.StartupPath & "/Other/" & "NonMedical" & ".pdf")
                backSldPanel()
            Else
                backSldPanel()
                MsgBox("File Not Found...")
            End If
        ElseIf tickandtack = 6 Then
            ' Here backSldPanel is called before the form is shown, unlike the matching branches
            ' for Button13 and Button15.
            backSldPanel()
            frmFinPlanSheet3.Show()
        ElseIf tickandtack = 7 Then
            backSldPanel()
            LogoSet.Show()
        ElseIf tickandtack = 8 Then
            backSldPanel()
            PolicyCalender.Show()
        ElseIf tickandtack = 9 Then
            backSldPanel()
            EP.Show()
        ElseIf tickandtack = 10 Then
            backSldPanel()
            MoneyBackWithPension820.Show()

        End If
    End Sub



End Class
