' Builds the report grids on this form and prints whichever report is showing. PremiumDue,
' LapedPol and MaturdyDue lay out empty read-only columns for grids 1, 4 and 3. fillgrid loads
' survival benefit records into DataGridView2 and writes the row count into Label2. Button14 shows
' that grid and puts its report title in Label46. Button1 then uses Label46 to pick a print layout
' for Test, and uses Label2 to decide whether there is anything to print, so both labels must be
' set before printing.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Imports System.Data
Imports System.Drawing.Printing
Partial Public Class Intemation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converted to text into the premium due statement footer. As an Integer field it starts at 0
    ''' until something assigns it.
    ''' </summary>
    Dim totalComm As Integer
    ''' <summary>
    ''' Creates 10 unbound columns for DataGridView1. Their positions 0 to 9 are the indices the
    ''' premium due branch of Button1 passes to Test, so reordering them here changes the printout.
    ''' </summary>
    Private Sub PremiumDue()

        ' Setting ColumnCount creates the columns, so it must come before any Columns(i) access or
        ' that access is out of range.
        DataGridView1.ColumnCount = 10

        DataGridView1.Columns(0).HeaderText = "Policy No."
        DataGridView1.Columns(0).ReadOnly = True
        DataGridView1.Columns(0).Width = 90

        DataGridView1.Columns(1).HeaderText = "Customer Name"
        DataGridView1.Columns(1).ReadOnly = True
        DataGridView1.Columns(1).Width = 120

        DataGridView1.Columns(2).HeaderText = "Sum Assured"
        DataGridView1.Columns(2).ReadOnly = True
        DataGridView1.Columns(2).Width = 90

        DataGridView1.Columns(3).HeaderText = "Plan Term PPT"
        DataGridView1.Columns(3).ReadOnly = True
        DataGridView1.Columns(3).Width = 90

        DataGridView1.Columns(4).HeaderText = "DOC"
        DataGridView1.Columns(4).ReadOnly = True
        DataGridView1.Columns(4).Width = 90

        DataGridView1.Columns(5).HeaderText = "FUP"
        DataGridView1.Columns(5).ReadOnly = True
        DataGridView1.Columns(5).Width = 90

        DataGridView1.Columns(6).HeaderText = "Mode"
        DataGridView1.Columns(6).ReadOnly = True
        DataGridView1.Columns(6).Width = 90

        DataGridView1.Columns(7).HeaderText = "Premium"
        DataGridView1.Columns(7).ReadOnly = True
        DataGridView1.Columns(7).Width = 90

        DataGridView1.Columns(8).HeaderText = "Mobile No."
        DataGridView1.Columns(8).ReadOnly = True
        DataGridView1.Columns(8).Width = 90

        DataGridView1.Columns(9).HeaderText = "Agency Code"
        DataGridView1.Columns(9).ReadOnly = True
        DataGridView1.Columns(9).Width = 90

        ' Hiding the new-row placeholder keeps Rows.Count equal to the real record count, which
        ' ends up in Label2 and the print call.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.RowHeadersVisible = False

    End Sub
    ''' <summary>
    ''' Lays out 14 columns for the lapsed policy grid, matching the 14 indices, 14 x positions and
    ''' 14 captions in Button1's lapsed branch.
    ''' </summary>
    Private Sub LapedPol()

        DataGridView4.ColumnCount = 14

        DataGridView4.Columns(0).HeaderText = "Policy No."
        DataGridView4.Columns(0).ReadOnly = True
        DataGridView4.Columns(0).Width = 90

        DataGridView4.Columns(1).HeaderText = "Customer Name"
        DataGridView4.Columns(1).ReadOnly = True
        DataGridView4.Columns(1).Width = 120

        DataGridView4.Columns(2).HeaderText = "DOC"
        DataGridView4.Columns(2).ReadOnly = True
        DataGridView4.Columns(2).Width = 90

        DataGridView4.Columns(3).HeaderText = "FUP"
        DataGridView4.Columns(3).ReadOnly = True
        DataGridView4.Columns(3).Width = 90

        DataGridView4.Columns(4).HeaderText = "Plan Term PPT"
        DataGridView4.Columns(4).ReadOnly = True
        DataGridView4.Columns(4).Width = 90

        DataGridView4.Columns(5).HeaderText = "Sum Assured"
        DataGridView4.Columns(5).ReadOnly = True
        DataGridView4.Columns(5).Width = 90

        DataGridView4.Columns(6).HeaderText = "Mode"
        DataGridView4.Columns(6).ReadOnly = True
        DataGridView4.Columns(6).Width = 90

        DataGridView4.Columns(7).HeaderText = "Premium"
        DataGridView4.Columns(7).ReadOnly = True
        DataGridView4.Columns(7).Width = 90

        DataGridView4.Columns(8).HeaderText = "No. of Inst."
        DataGridView4.Columns(8).ReadOnly = True
        DataGridView4.Columns(8).Width = 90

        DataGridView4.Columns(9).HeaderText = "Late Fee"
        DataGridView4.Columns(9).ReadOnly = True
        DataGridView4.Columns(9).Width = 90

        DataGridView4.Columns(10).HeaderText = "Total Amount"
        DataGridView4.Columns(10).ReadOnly = True
        DataGridView4.Columns(10).Width = 90

        DataGridView4.Columns(11).HeaderText = "Valid Upto"
        DataGridView4.Columns(11).ReadOnly = True
        DataGridView4.Columns(11).Width = 90

        DataGridView4.Columns(12).HeaderText = "Mobile No."
        DataGridView4.Columns(12).ReadOnly = True
        DataGridView4.Columns(12).Width = 90

        DataGridView4.Columns(13).HeaderText = "Agency Code"
        DataGridView4.Columns(13).ReadOnly = True
        DataGridView4.Columns(13).Width = 90

        DataGridView4.AllowUserToAddRows = False
        DataGridView4.RowHeadersVisible = False

    End Sub
    ''' <summary>
    ''' Lays out 9 columns for the maturity grid, matching the 9-column maturity branch in Button1.
    ''' </summary>
    Private Sub MaturdyDue()

        DataGridView3.ColumnCount = 9

        DataGridView3.Columns(0).HeaderText = "Policy No."
        DataGridView3.Columns(0).ReadOnly = True
        DataGridView3.Columns(0).Width = 90

        DataGridView3.Columns(1).HeaderText = "Customer Name"
        DataGridView3.Columns(1).ReadOnly = True
        DataGridView3.Columns(1).Width = 120

        DataGridView3.Columns(2).HeaderText = "DOC"
        DataGridView3.Columns(2).ReadOnly = True
        DataGridView3.Columns(2).Width = 90

        DataGridView3.Columns(3).HeaderText = "Sum Assured"
        DataGridView3.Columns(3).ReadOnly = True
        DataGridView3.Columns(3).Width = 90

        DataGridView3.Columns(4).HeaderText = "Plan Term PPT"
        DataGridView3.Columns(4).ReadOnly = True
        DataGridView3.Columns(4).Width = 90

        DataGridView3.Columns(5).HeaderText = "Maturity Date"
        DataGridView3.Columns(5).ReadOnly = True
        DataGridView3.Columns(5).Width = 90

        DataGridView3.Columns(6).HeaderText = "Maturity Value"
        DataGridView3.Columns(6).ReadOnly = True
        DataGridView3.Columns(6).Width = 90

        DataGridView3.Columns(7).HeaderText = "Mobile No."
        DataGridView3.Columns(7).ReadOnly = True
        DataGridView3.Columns(7).Width = 90

        DataGridView3.Columns(8).HeaderText = "Agency Code"
        DataGridView3.Columns(8).ReadOnly = True
        DataGridView3.Columns(8).Width = 90

        DataGridView3.AllowUserToAddRows = False
        DataGridView3.RowHeadersVisible = False

    End Sub
    ''' <summary>
    ''' Reads SBMaster over OleDb and binds the result to DataGridView2. It then relabels and sizes
    ''' the columns by position, closes the connection, reformats the date cells and publishes the
    ''' row count in Label2.
    ''' </summary>
    Sub fillgrid()
        Dim con As OleDbConnection
        con = New OleDbConnection(strConnAgent)
        con.Open()

        Dim adapt As OleDb.OleDbDataAdapter
        Dim data As DataSet
        ' Dates are assembled in SQL by joining day, month and year fields with '/'. The SB date
        ' takes its day from SBfupdd and FUP takes its day from SBDOCdd. Rows sort on the joined
        ' text of year, month and day, so "2024", "03", "05" sorts as "20240305". Mid keeps the
        ' first 20 characters of the name; that column has no alias, and its caption comes from
        ' the header assignment below.
        adapt = New OleDb.OleDbDataAdapter("select SBfupdd&'/'&SBDueMM&'/'&SBDueYYYY as SBDate,Mid(SBName,1,20),SBPolNumber,SBDOCdd&'/'&SBDOCmm&'/'&SBDOCyyyy as DOC,SBDOCdd&'/'&SBfupMM &'/'&sbfupyyyy as FUP ,SBSA,SBPlanCode&'.'&SBPolTerm&'.'&SBPrmTerm as PPT,SBAmount,SBMobileNo, SBAgencyCode FROM SBMaster order by SBDueYYYY&SBDueMM&SBfupdd asc", con)
        data = New DataSet
        ' The DataSet holds only this one table, so Tables(0) below is the "Names" table.
        adapt.Fill(data, "Names")
        ' The header and width assignments index columns by position, so they depend on the SELECT
        ' list order: SB date, name, policy, DOC, FUP, SA, PPT, amount, mobile, agency.
        DataGridView2.DataSource = data.Tables(0)
        DataGridView2.Columns(0).HeaderText = "SB Due Date"
        DataGridView2.Columns(1).HeaderText = "Customer Name"
        DataGridView2.Columns(2).HeaderText = "Policy No"
        DataGridView2.Columns(3).HeaderText = "Date Of Comm."
        DataGridView2.Columns(4).HeaderText = "F.U.P."
        DataGridView2.Columns(5).HeaderText = "Sum Assured"
        DataGridView2.Columns(6).HeaderText = "Plan Term PPT"
        DataGridView2.Columns(7).HeaderText = "SB Amount"
        DataGridView2.Columns(8).HeaderText = "Mobile No."
        DataGridView2.Columns(9).HeaderText = "Agency Code"

        DataGridView2.Columns(0).Width = 90
        DataGridView2.Columns(1).Width = 120
        DataGridView2.Columns(2).Width = 90
        DataGridView2.Columns(3).Width = 90
        DataGridView2.Columns(4).Width = 90
        DataGridView2.Columns(5).Width = 90
        DataGridView2.Columns(6).Width = 90
        DataGridView2.Columns(7).Width = 90
        DataGridView2.Columns(8).Width = 90
        DataGridView2.Columns(9).Width = 90

        DataGridView2.AllowUserToAddRows = False
        DataGridView2.RowHeadersVisible = False

        ' Fill has already copied the rows into the DataSet, so closing here leaves the bound grid
        ' populated.
        con.Close()
        con.Dispose()
        con = Nothing

        ' Editing bound cells writes back into the DataTable. Each built date string is passed
        ' through FullDate before display and printing.
        For i As Integer = 0 To DataGridView2.Rows.Count - 1 Step 1
            DataGridView2.Rows(i).Cells(0).Value = FullDate(DataGridView2.Rows(i).Cells(0).Value)
            DataGridView2.Rows(i).Cells(3).Value = FullDate(DataGridView2.Rows(i).Cells(3).Value)
            DataGridView2.Rows(i).Cells(4).Value = FullDate(DataGridView2.Rows(i).Cells(4).Value)
            ' The stored text "NO" marks a missing mobile number and is shown as an empty cell.
            If DataGridView2.Rows(i).Cells(8).Value = "NO" Then DataGridView2.Rows(i).Cells(8).Value = ""
        Next

        ' Label2 is the shared record count that Button1 reads with Val to decide whether printing
        ' is allowed.
        If DataGridView2.Rows.Count > 0 Then
            Label2.Text = DataGridView2.Rows.Count
        Else
            Label2.Text = "0"
        End If

        ' An empty result leaves "0", and Val gives 0, so the user is told no records were found.
        If Val(Label2.Text) <= 0 Then MsgBox("Record Not Found.......", MsgBoxStyle.Information, strCompany)
    End Sub
    ''' <summary>
    ''' Shows only the survival benefit grid. The Label46 text must match Button1's comparison
    ''' character for character, including its spelling, or nothing prints.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        DataGridView1.Visible = False
        DataGridView2.Visible = True
        DataGridView3.Visible = False
        DataGridView4.Visible = False
        DataGridView5.Visible = False
        DataGridView6.Visible = False
        DataGridView7.Visible = False
        Label46.Text = "Servival Benefits Due"
        fillgrid()
    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Dispatches on the title in Label46. Each branch passes Test the grid, the row count from
    ''' Label2, the column count and matching arrays of source column indices, x positions and
    ''' captions, then the fixed values 70 and 25, a title, a sub-header and a footer array.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Val(Label2.Text) > 0 Then
            ' Today's date without a time part, used in the lapsed and reduced paidup headers.
            Dim d As Date = DateAndTime.Today

            ' CType converts the date to text in the current culture's short date format.
            Dim so As String = CType(d, String)

            If Label46.Text = "Premium Due" Then
                Dim main_Hdr As String
                Dim Str As String
                Str = "( " & DateFrom.Text & " - " & DateTo.Text & " )"
                main_Hdr = Str
                ' The footer array puts a total premium caption and totalPremium in slots 1 and 2.
                ' It puts a commission caption in slot 5 and totalComm in slot 7; the other slots
                ' are blank.
                Test(DataGridView1, Val(Label2.Text), 10, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, New Integer() {50, 110, 300, 360, 430, 480, 540, 590, 630, 700}, 70, 25, New String() {"Policy No.", "Policy Holder Name", "Sum Assured", "Plan/Term/PPT", "D.O.C.", "F.U.P.", "Mode", "Premium", "Mobile No.", "Agency Code"}, "Premium Due Statement", main_Hdr, New String() {"", "          Total Premium :", CType(totalPremium, String), "", "", "Total Due Commission :", "", CType(totalComm, String), "", "", "", "", "", ""})
            End If
            If Label46.Text = "Servival Benefits Due" Then
                Dim main_Hdr As String
                Dim Str As String
                ' Rebuilds each date text from characters 1-2, 4-5 and 7-10 with '/' between them,
                ' so "05-03-2024" becomes "05/03/2024". This assumes a fixed dd?MM?yyyy layout in
                ' the date boxes.
                Str = "( " & Mid(DateFrom.Text, 1, 2) & "/" & Mid(DateFrom.Text, 4, 2) & "/" & Mid(DateFrom.Text, 7, 4) & " - " & Mid(DateTo.Text, 1, 2) & "/" & Mid(DateTo.Text, 4, 2) & "/" & Mid(DateTo.Text, 7, 4) & " )"
                main_Hdr = Str
                ' The index array {2, 1, 0, ...} prints grid column 2 (policy) first and column 0
                ' (SB date) third. That matches the caption order, not the grid's own column
                ' order.
                Test(DataGridView2, Val(Label2.Text), 10, New Integer() {2, 1, 0, 3, 4, 5, 6, 7, 8, 9}, New Integer() {50, 110, 260, 320, 370, 430, 480, 540, 600, 670}, 70, 25, New String() {"Policy No.", "Policy Holder Name", "S.B. Date", "D.O.C.", "F.U.P.", "S.A.", "Plan/Term/PPT", "S.B. Amount", "Mobile No.", "Agency Code"}, "S.B. Due Statement", main_Hdr, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            If Label46.Text = "Maturity Due" Then
                Dim main_Hdr As String
                Dim Str As String
                Str = "( " & DateFrom.Text & " - " & DateTo.Text & " )"
                main_Hdr = Str
                Test(DataGridView3, Val(Label2.Text), 9, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8}, New Integer() {50, 110, 300, 350, 405, 510, 570, 640, 700}, 70, 25, New String() {"Policy No.", "Policy Holder Name", "D.O.C.", "Sum Assured", "Plan/Term/PPT", "Maturity Date", "Maturity Amount", "Mobile No.", "Agency Code"}, "Maturity Due Statement", main_Hdr, New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            If Label46.Text = "Lapsed Policy" Then
                Dim main_Hdr As String
                Dim Str As String
                Str = "( " & so & " )"
                main_Hdr = Str
                ' The header here is only today's date. The x positions run from 48 to 725,
                ' spacing the 14 columns more tightly than the 10-column layouts.
                Test(DataGridView4, Val(Label2.Text), 14, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13}, New Integer() {48, 98, 210, 259, 310, 362, 405, 435, 480, 510, 555, 612, 666, 725}, 70, 25, New String() {"Policy No.", "Name", "D.O.C.", "F.U.P.", "Plan", "Sum Ass.", "Mode", "Premium", "Inst.", "Late Fee", "Total Amount", "Valid Upto", "Mobile No.", "Agency Code"}, "Lapsed Policies Statement", main_Hdr, New String() {"", "", " ", " ", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            If Label46.Text = "Reduced Paidup" Then
                Dim main_Hdr As String
                main_Hdr = "Report Date " & so
                ' Unlike the other branches, the header here is "Report Date" followed by today's
                ' date rather than a bracketed range.
                Test(DataGridView5, Val(Label2.Text), 10, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, New Integer() {50, 110, 300, 350, 400, 470, 540, 590, 630, 700}, 70, 25, New String() {"Policy No.", "Policy Holder Name", "D.O.C.", "F.U.P.", "Plan/Term/PPT", "Sum Assured", "Mode", "Premium", "Mobile No.", "Agency Code"}, "Reduced Paidup Policies", main_Hdr, New String() {"", "", "", "", "", "", "", "", "", "", "", "", ""})
            End If
            If Label46.Text = "BirthDay Due" Then

            End If
            If Label46.Text = "Appointment" Then

            End If
        Else
            ' Reached whenever Label2 reads 0 or is not numeric, whichever report is selected.
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, strCompany)
        End If

    End Sub

    ''' <summary>
    ''' Hides this form first, then shows MainPageNew modally. Close runs only after that dialog
    ''' returns, so this form stays hidden and is closed afterwards.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim P As New MainPageNew
        Me.Hide()
        P.ShowDialog()
        Me.Close()
    End Sub
End Class
