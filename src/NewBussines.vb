' Lists one agency's policies whose commencement date falls in a chosen range, filtered by premium
' mode, and totals their count, sum assured and premium. On load, all five mode boxes are ticked,
' the agency combo is filled and the range is set from 1 April of the current financial year to
' today. The search click rebuilds the grid and the three total boxes from the policy and customer
' tables. The report button reads that grid and those totals, so a search has to run before it has
' anything to print.
Imports System.Data.OleDb
Imports Perfect_Agent_Plus.PerFectNew
Imports Perfect_Agent_Plus.Module1
Public Class NewBussines


    Dim DR As Integer
    Dim DDfrom As String
    Dim MMfrom As String
    Dim YYYYfrom As String
    Dim DDto As String
    Dim MMto As String
    Dim YYYYto As String
    Dim docDD As String
    Dim docMM As String
    Dim docDD1 As String
    Dim docMM1 As String
    Dim FupDD1 As String
    Dim FupMM1 As String
    Dim docYYYY As String
    Private TPolicies As Integer
    Private Tsa As Double


    Private Sub NewBussines_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True
        CheckBox4.Checked = True
        CheckBox5.Checked = True
        If Module12.CountAgency = 0 Then
        Else
            Module12.FillAgeents(Me.ComboAgencyCode)
        End If
        Dim sdate As Date
        Dim days As Integer
        Dim months As Integer
        Dim years As Integer
        sdate = Today
        ' Day, month and year are cut from the date's string form at fixed positions, so this
        ' assumes a dd/MM/yyyy layout.
        days = Mid(sdate, 1, 2)
        months = Mid(sdate, 4, 2)
        years = Mid(sdate, 7, 4)
        ' January to March belong to the financial year that began the previous April: 15/02/2024
        ' gives 01/04/2023, while 15/05/2024 gives 01/04/2024.
        If months < 4 Then
            years = years - 1
        End If
        Dim opt As String
        opt = "01/04/" & years
        DTPFrom.Text = opt
        DTPTo.Text = sdate
    End Sub

    ''' <summary>
    ''' Loads agency codes in AgencySerial order and selects the first one. With no rows, setting
    ''' SelectedIndex to 0 throws. Load fills the combo through Module12 instead of this method.
    ''' </summary>
    Private Sub FillAgeents()
        Dim con As OleDbConnection
        con = New OleDbConnection(m.strConnAgent)
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        Dim strData As String
        strData = "select AgencyCode from AgencyMaster order by AgencySerial"
        Dim MyCommand As OleDbCommand = New OleDbCommand(strData, con)
        Dim reader As OleDbDataReader = MyCommand.ExecuteReader
        Do While reader.Read
            ComboAgencyCode.Items.Add(reader("AgencyCode"))
        Loop
        ComboAgencyCode.SelectedIndex = 0
        reader.Close()
        reader = Nothing
        MyCommand.Dispose()
        MyCommand = Nothing
        con.Close()
        con.Dispose()
        con = Nothing
    End Sub



    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Every mode box unticked would exclude every policy, so the search stops here.
        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False Then
            MsgBox("Please Select Mode..", 16, u.strCompany)
            Exit Sub
        End If

        Dim connPol1 As OleDbConnection
        Dim DS As DataSet
        Dim DA As OleDbDataAdapter
        Dim DT As DataTable
        Dim con1 As OleDbConnection
        Dim con As OleDbConnection
        Dim rdr As OleDbDataReader
        Dim count As Integer
        Dim strdate As String
        Dim cmd2 As OleDbCommand

        connPol1 = New OleDbConnection(u.strConnAgent)
        DS = New DataSet
        DT = New DataTable
        ' All customers are read into memory once, so each policy row below can look up its date
        ' of birth by PolCode without another query.
        DA = New OleDbDataAdapter("select PolCode,CusDOB from NewCustomarMaster", connPol1)
        DA.Fill(DS, "Customermaster")
        DT = DS.Tables("Customermaster")

        count = 0
        Dim str As String
        ' An agency with no policies at all clears the grid and zeroes the totals before reporting
        ' nothing found.
        str = "Select count(*) from  NewPolicyMaster where AgencyCode=?"
        con1 = New OleDbConnection(u.strConnAgent)
        If con1.State = ConnectionState.Closed Then con1.Open()
        Dim com1 As OleDbCommand = New OleDbCommand(str, con1)
        com1.Parameters.AddWithValue("@AgencyCode", ComboAgencyCode.Text)
        Dim rdr1 As OleDbDataReader = com1.ExecuteReader()
        Do While rdr1.Read()
            count = CStr(rdr1(0))
        Loop
        con1.Close()
        con1.Dispose()
        con1 = Nothing
        If count = 0 Then
            DV.Rows.Clear()
            txtNoOfPolicies.Text = "0"
            txtSumAssured.Text = "0"
            txtPremium.Text = "0"
            MsgBox("Record Not Found..", 16, u.strCompany)
            Exit Sub
        End If

        DV.Rows.Clear()
        Dim No As Integer
        Dim sa As Long
        Dim prem As Integer
        sa = 0
        prem = 0
        No = 0
        Dim qry2 As String
        Dim OS As String
        OS = ""
        ' Each unticked box adds a NOT clause on the first letter of Mode, ending in And so it
        ' chains onto the agency test. Unticking M and S gives "NOT mid(Mode,1,1)='M' And NOT
        ' mid(Mode,1,1)='S' And  AgencyCode=?".
        If CheckBox1.Checked = False Then
            OS = OS & "NOT mid(Mode,1,1)='Y' And "
        End If
        If CheckBox2.Checked = False Then
            OS = OS & "NOT mid(Mode,1,1)='H' And "
        End If
        If CheckBox3.Checked = False Then
            OS = OS & "NOT mid(Mode,1,1)='Q' And "
        End If
        If CheckBox4.Checked = False Then
            OS = OS & "NOT mid(Mode,1,1)='M' And "
        End If
        If CheckBox5.Checked = False Then
            OS = OS & "NOT mid(Mode,1,1)='S' And "
        End If
        ' DOC is text in dd/mm/yyyy form, so it is rearranged to yyyymmdd to make a text sort
        ' follow date order; 05/11/2023 sorts as 20231105.
        qry2 = "Select * from  NewPolicyMaster where " & OS & " AgencyCode=? order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        con = New OleDbConnection(u.strConnAgent)
        If con.State = ConnectionState.Closed Then con.Open()
        cmd2 = New OleDbCommand(qry2, con)
        cmd2.Parameters.AddWithValue("@AgencyCode", ComboAgencyCode.Text)
        rdr = cmd2.ExecuteReader
        Do While rdr.Read
            strdate = rdr("DOC")
            ' The date range is applied here in code through Common.FromToDate rather than in the
            ' SQL. Only rows it accepts are counted, totalled and shown.
            Dim fDate As Boolean = Common.FromToDate(DTPFrom.Text, DTPTo.Text, strdate)

            If fDate = True Then
                No = No + 1
                ' The totals are whole numbers, so CInt rounds each value before it is added.
                sa = sa + CInt(rdr("SumAssured"))
                ' The premium total is an Integer and the sum-assured total is a Long.
                prem = prem + CInt(rdr("PremiumTax"))
                Dim pN As String
                Dim cn As String
                Dim doca As String
                Dim sua As String
                Dim prm As String
                Dim pt As String
                Dim md As String
                Dim agc As String
                Dim fup As String
                Dim cd As String
                Dim dob As String
                Dim polCode As String


                pN = rdr("PolicyNumber")
                ' The holder name is cut to its first 20 characters for the grid.
                cn = Mid(rdr("CusName"), 1, 20)
                doca = rdr("DOC")
                fup = rdr("FUP")
                sua = rdr("SumAssured")
                pt = CStr(rdr("PlanCode")) & "." & CStr(rdr("Term")) & "." & CStr(rdr("PPT"))
                prm = rdr("PremiumTax")
                md = rdr("Mode")
                cd = ""
                ' The DOM column fills the grid's tenth column, which the report heads "Maturity
                ' Date"; cd, the customer's birth date, goes in the ninth.
                dob = rdr("DOM")
                agc = rdr("AgencyCode")
                polCode = rdr("PolCode")

                ' A linear scan over every customer in which the last matching PolCode wins. If
                ' nothing matches, cd stays empty.
                For p As Integer = 0 To DT.Rows.Count - 1
                    If DT.Rows(p)(0).ToString = polCode Then
                        cd = DT.Rows(p)(1).ToString
                    End If
                Next
                ' The grid's column order is fixed here, and the report's index array below
                ' depends on it.
                DV.Rows.Add(pN, cn, doca, fup, sua, pt, prm, md, cd, dob, agc)
            End If
        Loop
        rdr.Close()
        cmd2.Dispose()
        con.Close()
        con.Dispose()
        ' When the agency has policies but none fall in the range, the message shows and the
        ' totals are still written as zeros.
        If No = 0 Then
            MsgBox("Record Not Found..", 16, u.strCompany)
        End If


        txtNoOfPolicies.Text = No
        txtSumAssured.Text = sa
        txtPremium.Text = prem

    End Sub

    ''' <summary>
    ''' Only sets the shared report flags so that a DOC-based report is chosen. Nothing else happens
    ''' here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        u.Report_DOC = True
        u.Report_Location = False
        u.Report_Name = False
        u.Report_Normal = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim pdate As String
        pdate = "( " & DTPFrom.Text & " - " & DTPTo.Text & " )"
        ' The count comes from the last search. An empty or zero count means there is nothing to
        ' print.
        If txtNoOfPolicies.Text = "" Or txtNoOfPolicies.Text = "0" Then
            MsgBox("No Polocies Found..", 16, u.strCompany)
            Exit Sub
        End If

        Common.saveFileName = "New Bussiness"
        GeneratePresentationAllReport.b = "New Bussiness"
        ' The index array takes grid columns 0,1,2,3,5,4,6,7,9,10, which prints plan/term/PPT
        ' before sum assured and leaves out the customer birth date in column 8. The headings
        ' follow that order. The footer puts "Total:" before the sum-assured and premium totals
        ' taken from the text boxes.
        GeneratePresentationAllReport.a = Pdfpages.TestNew(DV, Val(txtNoOfPolicies.Text), 10, New Integer() {0, 1, 2, 3, 5, 4, 6, 7, 9, 10}, New Integer() {50, 110, 300, 350, 400, 480, 550, 590, 630, 700}, 70, 25, New String() {"Policy No.", "Policy Holder Name", "D.O.C.", "F.U.P.", "Plan/Term/PPT", "Sum Assured", "Premium", "Mode", "Maturity Date", "Agency Code"}, "New Business", pdate, New String() {"", "", "", "Total:", "", txtSumAssured.Text, txtPremium.Text, "", "", "", "", "", ""})
        GeneratePresentationAllReport.Show()

    End Sub
End Class
