' Builds a premium calendar for the policies of one family, company or sub-agent group. On load
' the agency codes fill the combo and the first radio button is checked. The three radio buttons
' choose which group column is used, and switching between them empties both grids. The show
' button calls the chart routine of the checked button. Clicking a row of TotalFamily loads that
' group's policies from NewPolicyMaster into D3, spreads each taxed premium over twelve month
' columns and sums them into Tpremi. Button1 then sends the calendar to the report form. The steps
' must run in that order, because each earlier step clears what the later ones read.
Imports System.Data.OleDb
Imports Perfect_Agent_Plus.Common
Partial Public Class PolicyCalender
    Inherits System.Windows.Forms.Form

    Private Sub PolicyCalender_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Con As New OleDbConnection(Module8.u.strConnAgent)
        If Con.State = ConnectionState.Closed Then Con.Open()
        Dim cmd As New OleDbCommand("select AgencyCode from AgencyMaster order by AgencySerial", Con)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        While dr.Read = True
            ComboAgencyCode.Items.Add(dr.Item("AgencyCode"))
        End While
        dr.Close()
        cmd.Dispose()
        Con.Close()
        Con.Dispose()
        ' The combo is filled in AgencySerial order, so index 0 is the lowest serial; with no
        ' agencies nothing is selected.
        If ComboAgencyCode.Items.Count > 0 Then ComboAgencyCode.SelectedIndex = 0
        ' CheckedChanged is raised only if RadioButton1 was not already checked; its handler sets
        ' the button caption and clears both grids.
        RadioButton1.Checked = True
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Each radio handler runs on uncheck as well as check, so one switch fires two handlers.
        ' Only the newly checked one changes the caption, while both clear TotalFamily and D3 so
        ' no grid keeps rows of the other grouping.
        If RadioButton1.Checked = True Then btnShowAllPoliciesofSelectedCustomer.Text = "Show Family"
        TotalFamily.Rows.Clear()
        D3.Rows.Clear()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then btnShowAllPoliciesofSelectedCustomer.Text = "Show Company"
        TotalFamily.Rows.Clear()
        D3.Rows.Clear()
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then btnShowAllPoliciesofSelectedCustomer.Text = "Show Sub Agent"
        TotalFamily.Rows.Clear()
        D3.Rows.Clear()
    End Sub

    ''' <summary>
    ''' The calendar of the clicked family, company or sub-agent (row DR1 of TotalFamily, policies in
    ''' D3) goes to the report viewer, whose Save button writes it out.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' D3 gets rows only after a TotalFamily row is clicked, and every radio switch or show
        ' click empties it, so this stops a report before a group is chosen.
        If D3.Rows.Count = 0 Then
            MsgBox("No Polocies Found", MsgBoxStyle.Information, Module8.u.strCompany)
            Exit Sub
        End If
        Dim document As New PdfSharp.Pdf.PdfDocument
        NewPages1(document)
        NewPages2(document)
        saveFileName = "Premium Calender"
        GeneratePresentationAllReport.b = "Premium Calender"
        GeneratePresentationAllReport.a = document
        GeneratePresentationAllReport.Show()
    End Sub

    Private Sub btnShowAllPoliciesofSelectedCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAllPoliciesofSelectedCustomer.Click

        ' Clearing D3 here drops the policies of a previously clicked group before the chart of
        ' the checked grouping is shown.
        D3.Rows.Clear()

        If RadioButton1.Checked = True Then

            ShowFamilyChart()

        End If

        If RadioButton2.Checked = True Then
            ShowCompanyChart()
        End If

        If RadioButton3.Checked = True Then
            ShowAgentChart()
        End If


    End Sub


    Private Sub TotalFamily_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TotalFamily.CellClick

        ' DR1 keeps the clicked row index for the later report. Column 0 of that row holds the
        ' code that AllPolDetails matches against the policy table.
        DR1 = TotalFamily.CurrentCell.RowIndex
        Dim access As String = CStr(TotalFamily.Item(0, DR1).Value)
        AllPolDetails(access)

    End Sub

    Private Sub AllPolDetails(ByVal a As String)
        Dim SQL, whichCode As String

        D3.Rows.Clear()
        whichCode = ""

        If RadioButton1.Checked = True Then
            whichCode = "CusFamilyCode"

        End If

        If RadioButton2.Checked = True Then
            whichCode = "CusCompanyCode"
        End If
        If RadioButton3.Checked = True Then
            whichCode = "CusSubAgentCode"
        End If

        ' The column name comes from a fixed set of three and is spliced into the SQL text. The
        ' clicked code itself goes in as the positional OleDb parameter.
        SQL = "select * from NewPolicyMaster where " & whichCode & "=?"
        Dim Con As New OleDbConnection(Module8.u.strConnAgent)
        If Con.State = ConnectionState.Closed = True Then Con.Open()



        ' cnt follows the row just added by Rows.Add, which works because D3 was cleared at the
        ' top.
        Dim cnt As Int32 = 0

        Dim hmonths, BDatee, duedate As String
        Dim newmodee As Int32

        Dim totalcontribution, moneycode As Int32

        Dim MonthOfBirth As Int32

        Dim cmd As OleDbCommand = New OleDbCommand(SQL, Con)
        cmd.Parameters.AddWithValue("?", a)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        While dr.Read
            D3.Rows.Add()
            D3.Rows(cnt).Cells(0).Value = Null(dr.Item("PolicyNumber"))
            D3.Rows(cnt).Cells(1).Value = Null(dr.Item("CusName"))
            D3.Rows(cnt).Cells(2).Value = Null(dr.Item("PlanCode") & "/" & dr.Item("Term") & "/" & dr.Item("PPT"))
            D3.Rows(cnt).Cells(3).Value = Null(dr.Item("DOC"))
            D3.Rows(cnt).Cells(4).Value = Null(dr.Item("FUP"))
            D3.Rows(cnt).Cells(5).Value = Null(dr.Item("SumAssured"))
            D3.Rows(cnt).Cells(6).Value = Null(dr.Item("Mode"))

            ' The stored premium, the plan code, DOC and FUP go to PremiumWithTax. Its result
            ' replaces the stored premium both in column 7 and in the calendar slots below.
            moneycode = CInt(Null(dr.Item("Premium")))
            totalcontribution = CInt(Null(dr.Item("PlanCode")))
            BDatee = Null(dr.Item("DOC"))
            duedate = Null(dr.Item("FUP"))

            moneycode = PremiumWithTax(moneycode, totalcontribution, BDatee, duedate)
            D3.Rows(cnt).Cells(7).Value = Convert.ToString(moneycode)

            Dim statcode As String = ""
            Dim stat As String = Null(dr.Item("StatusCode"))

            ' Status codes other than 1, 2 and 3 leave column 8 blank.
            If stat = "1" Then
                statcode = "Closed"
            End If

            If stat = "2" Then
                statcode = "Lapsed"
            End If

            If stat = "3" Then
                statcode = "In force"
            End If

            D3.Rows(cnt).Cells(8).Value = statcode

            Dim appedate() As Integer = Nothing

            ' Characters 4 and 5 of the DOC text are read as the month, which fits a day-first
            ' layout: 05/07/2010 gives 7.
            MonthOfBirth = CInt(Mid(CStr(dr.Item("DOC")), 4, 2))

            hmonths = Null(dr.Item("Mode"))
            newmodee = 0
            ' Only the first letter of Mode counts, except that S must be the whole value. Y or S
            ' gives one payment a year, H two, Q four and M twelve; anything else gives 0, which
            ' leaves the month cells of the row at zero.
            If Mid(hmonths, 1, 1) = "Y" Or hmonths = "S" Then
                newmodee = 1
            End If

            If Mid(hmonths, 1, 1) = "H" Then
                newmodee = 2
            End If

            If Mid(hmonths, 1, 1) = "Q" Then
                newmodee = 4
            End If

            If Mid(hmonths, 1, 1) = "M" Then
                newmodee = 12
            End If

            ' From here to the end of the procedure, any run-time error in this row, a later row
            ' or the totals continues at the next statement instead of stopping. A failed step
            ' therefore leaves its cells empty rather than aborting the load.
            On Error Resume Next

            appedate = Calenderss(newmodee, MonthOfBirth, moneycode)

            ' Cells 9 to 20 take the twelve month slots in order, so each month has a fixed column
            ' for the report and the totals.
            D3.Rows(cnt).Cells(9).Value = appedate(0)
            D3.Rows(cnt).Cells(10).Value = appedate(1)
            D3.Rows(cnt).Cells(11).Value = appedate(2)
            D3.Rows(cnt).Cells(12).Value = appedate(3)
            D3.Rows(cnt).Cells(13).Value = appedate(4)
            D3.Rows(cnt).Cells(14).Value = appedate(5)
            D3.Rows(cnt).Cells(15).Value = appedate(6)
            D3.Rows(cnt).Cells(16).Value = appedate(7)
            D3.Rows(cnt).Cells(17).Value = appedate(8)
            D3.Rows(cnt).Cells(18).Value = appedate(9)
            D3.Rows(cnt).Cells(19).Value = appedate(10)
            D3.Rows(cnt).Cells(20).Value = appedate(11)
            cnt = cnt + 1
        End While

        cmd.Dispose()
        cmd = Nothing

        Con.Close()
        Con.Dispose()
        Con = Nothing

        ' Tpremi(0) to Tpremi(11) become per-month totals over every D3 row, and Tpremi(12)
        ' becomes the yearly sum. They are reset first because the array lives outside this call.
        Tpremi(0) = 0
        Tpremi(1) = 0
        Tpremi(2) = 0
        Tpremi(3) = 0
        Tpremi(4) = 0
        Tpremi(5) = 0
        Tpremi(6) = 0
        Tpremi(7) = 0
        Tpremi(8) = 0
        Tpremi(9) = 0
        Tpremi(10) = 0
        Tpremi(11) = 0
        For i As Integer = 0 To D3.Rows.Count - 1
            Tpremi(0) = Tpremi(0) + D3.Rows(i).Cells(9).Value
            Tpremi(1) = Tpremi(1) + D3.Rows(i).Cells(10).Value
            Tpremi(2) = Tpremi(2) + D3.Rows(i).Cells(11).Value
            Tpremi(3) = Tpremi(3) + D3.Rows(i).Cells(12).Value
            Tpremi(4) = Tpremi(4) + D3.Rows(i).Cells(13).Value
            Tpremi(5) = Tpremi(5) + D3.Rows(i).Cells(14).Value
            Tpremi(6) = Tpremi(6) + D3.Rows(i).Cells(15).Value
            Tpremi(7) = Tpremi(7) + D3.Rows(i).Cells(16).Value
            Tpremi(8) = Tpremi(8) + D3.Rows(i).Cells(17).Value
            Tpremi(9) = Tpremi(9) + D3.Rows(i).Cells(18).Value
            Tpremi(10) = Tpremi(10) + D3.Rows(i).Cells(19).Value
            Tpremi(11) = Tpremi(11) + D3.Rows(i).Cells(20).Value
        Next
        Tpremi(12) = Tpremi(0) + Tpremi(1) + Tpremi(2) + Tpremi(3) + Tpremi(4) + Tpremi(5) + Tpremi(6) + Tpremi(7) + Tpremi(8) + Tpremi(9) + Tpremi(10) + Tpremi(11)


    End Sub

    ''' <summary>
    ''' Premium calendar of one policy: the twelve month slots Jan to Dec (0 to 11) of the year. The
    ''' premium falls due in the month of commencement and then every 12 / mode months, so a yearly
    ''' policy fills one slot, a monthly one all twelve. Mode 0 (unknown) fills none.
    ''' </summary>
    Private Function Calenderss(ByVal mode As Int32, ByVal MonthOfDOC As Int32, ByVal Premium As Int32) As Integer()
        Dim months(11) As Integer
        For k As Integer = 0 To mode - 1
            ' 12 \ mode is the gap in months between payments, and Mod 12 wraps past December.
            ' Quarterly (4) from February (2) steps by 3 and fills slots 1, 4, 7 and 10, that is
            ' February, May, August and November.
            months((MonthOfDOC - 1 + k * (12 \ mode)) Mod 12) = Premium
        Next
        Return months
    End Function

End Class
