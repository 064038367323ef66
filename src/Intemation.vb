' Lists the policies of one chosen agency whose due (FUP) date passes a check against a date
' range, and totals their premium and commission. On load, the agency combo is filled and all five
' mode boxes are ticked. Button13 then shows only the first grid and sets the range to the current
' month. It counts the agency's policies and builds a mode filter from the unticked boxes. It
' reads matching policies in due-date order into DataGridView1, writes the row count to Label2,
' and keeps the sums in form-level fields.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Imports Perfect_Agent_Plus.PerFectNew
Partial Public Class Intemation
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents GDComboAgencyCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView6 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView7 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Overwritten by every Button13 run that gets past its early exits; it is zero when that run
    ''' adds no rows.
    ''' </summary>
    Dim totalPremium As Integer

    Private Sub Intemation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo is filled only when CountAgency returns non-zero; otherwise it stays empty and
        ' later queries bind an empty agency code.
        If CountAgency() = 0 Then
        Else
            FillAgeents(GDComboAgencyCode)
        End If
        ' All five modes start ticked, so the first run excludes no mode.
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True
        CheckBox4.Checked = True
        CheckBox5.Checked = True


    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        DataGridView1.Visible = True
        DataGridView2.Visible = False
        DataGridView3.Visible = False
        DataGridView4.Visible = False
        DataGridView5.Visible = False
        DataGridView6.Visible = False
        DataGridView7.Visible = False
        ' PremiumDue runs before the date reset and the mode check, so it runs even when this
        ' handler exits early below.
        PremiumDue()
        Dim strdatefrom As String
        ' The first and last of the current month, rendered in the machine's short date format,
        ' which the pickers parse. For example, 15 March 2024 gives 1 March to 31 March 2024.
        strdatefrom = CStr(New Date(Today.Year, Today.Month, 1))
        DateFrom.Text = strdatefrom
        DateTo.Text = CStr(New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month)))

        Label46.Text = "Premium Due"
        ' With no box ticked, every mode would be excluded, so the run stops here; the grids and
        ' dates have already been switched by then.
        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False _
                  And CheckBox4.Checked = False And CheckBox5.Checked = False Then
            MsgBox("Please Select Mode..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        Dim strSql As String
        Dim cn As OleDbConnection
        cn = New OleDbConnection(u.strConnAgent)
        Dim xtbl As DataSet
        xtbl = New DataSet
        Dim Cusdob As DataTable
        Cusdob = New DataTable
        Dim datadapter As OleDbDataAdapter
        datadapter = New OleDbDataAdapter("select PolCode,CusDOB from NewCustomarMaster", cn)
        datadapter.Fill(xtbl, "Customermaster")
        Cusdob = xtbl.Tables("Customermaster")

        Dim numberofrecord As Integer
        numberofrecord = 0
        Dim strquery As String
        ' The count only decides whether to go on; COUNT(*) gives one row, so the loop reads a
        ' single value.
        strquery = "Select count(*) from  NewPolicyMaster where AgencyCode=?"
        Dim cn1 As OleDbConnection
        cn1 = New OleDbConnection(u.strConnAgent)
        If cn1.State = ConnectionState.Closed Then cn1.Open()
        Dim cmd1 As OleDbCommand = New OleDbCommand(strquery, cn1)
        cmd1.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim reader As OleDbDataReader = cmd1.ExecuteReader
        While reader.Read
            numberofrecord = CInt(reader.Item(0))
        End While
        cn1.Close() : cn1.Dispose() : cn1 = Nothing
        ' The grid is cleared before this early exit so rows from the previous run are not shown.
        DataGridView1.Rows.Clear()
        If numberofrecord = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        Dim cn2 As DataTable = New DataTable
        CusDetail(cn2)

        Dim n As Integer = 0

        Dim total As Integer = 0
        Dim totcommi As Integer = 0
        Dim strMode As String
        strMode = ""
        ' Each unticked box adds a clause excluding policies whose Mode starts with that letter,
        ' and each ends in "And " so the agency test closes the chain; for example, if only Y and
        ' M are ticked, the clauses for H, Q and S precede AgencyCode=?.
        If CheckBox1.Checked = False Then strMode = strMode & "NOT mid(Mode,1,1)='Y' And "
        If CheckBox2.Checked = False Then strMode = strMode & "NOT mid(Mode,1,1)='H' And "
        If CheckBox3.Checked = False Then strMode = strMode & "NOT mid(Mode,1,1)='Q' And "
        If CheckBox4.Checked = False Then strMode = strMode & "NOT mid(Mode,1,1)='M' And "
        If CheckBox5.Checked = False Then strMode = strMode & "NOT mid(Mode,1,1)='S' And "

        ' The sort key rearranges FUP from dd/mm/yyyy text into yyyymmdd, so 05/07/2024 becomes
        ' 20240705 and text order matches date order; the mode clauses are literal SQL, and only
        ' the agency code is bound, by position, to the ? placeholder.
        strSql = "Select * from  NewPolicyMaster where " & strMode & " AgencyCode=? order by mid(FUP,7,4)&mid(FUP,4,2)&mid(FUP,1,2) asc"
        Dim cn4 As OleDbConnection
        cn4 = New OleDbConnection(u.strConnAgent)
        Try
        If cn4.State = ConnectionState.Closed Then cn4.Open()
        Dim cmd4 As OleDbCommand = New OleDbCommand(strSql, cn4)
        cmd4.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim PolRead1 As OleDbDataReader = cmd4.ExecuteReader
        While PolRead1.Read
            Dim PolicyFup As String
            PolicyFup = PolRead1.Item("FUP")

            ' A due date of 00/00/0000 jumps to cont, so the policy is neither shown nor counted
            ' in n.
            If PolicyFup = "00/00/0000" Then
                GoTo cont
            End If
            Dim ans As Boolean
            ' The range comes from the picker texts set above, so each run checks against the
            ' current month.
            ans = FromToDate(DateFrom.Text, DateTo.Text, PolicyFup)
            If ans = True Then
                Dim PolicyNumber As String
                n = n + 1
                ' The total sums PremiumTax, while the grid shows Premium, which also drives the
                ' commission; a value CInt cannot convert throws, and Finally still closes cn4.
                total = total + CInt(PolRead1.Item("PremiumTax"))  'premium
                Dim commi As Integer
                ' Val turns non-numeric plan, term, PPT or premium text into 0 before
                ' m.Commissions is called.
                commi = m.Commissions(Val(PolRead1.Item("PlanCode")), Val(PolRead1.Item("Term")),
                           Val(PolRead1.Item("PPT")), CStr(PolRead1.Item("DOC")), CStr(PolRead1.Item("FUP")), Val(PolRead1.Item("Premium")))
                totcommi = totcommi + commi
                PolicyNumber = PolRead1.Item("PolicyNumber")
                Dim CusName As String
                ' Names longer than 20 characters are cut for the grid.
                CusName = Mid(PolRead1.Item("CusName"), 1, 20)
                Dim DOC As String
                DOC = PolRead1.Item("DOC")
                Dim FUP As String
                FUP = PolRead1.Item("FUP")
                Dim SumAssured As String
                SumAssured = PolRead1.Item("SumAssured")
                Dim Plan As String
                ' Plan, term and PPT are joined with dots, e.g. 5, 20 and 15 give 5.20.15.
                Plan = CStr(PolRead1.Item("PlanCode")) & "." & CStr(PolRead1.Item("Term")) & "." & CStr(PolRead1.Item("PPT"))
                Dim CusPremium As String
                CusPremium = PolRead1.Item("Premium")
                Dim CusMode As String
                CusMode = PolRead1.Item("Mode")
                Dim fullcustdetail() As String
                ' Element 6 of the array CusDetailsFull returns for this PolCode is used as the
                ' e-mail; cn2 was filled once by CusDetail before the loop.
                fullcustdetail = CusDetailsFull(cn2, PolRead1.Item("PolCode"))
                Dim CusEmail As String
                CusEmail = fullcustdetail(6)

                Dim AgencyCode As String
                AgencyCode = PolRead1.Item("AgencyCode")
                ' The values are added by position, so their order must match the grid's column
                ' order.
                DataGridView1.Rows.Add(PolicyNumber, CusName, SumAssured, Plan, DOC, FUP, CusMode, CusPremium, CusEmail, AgencyCode)
            End If
cont:
        End While
        ' n counts only policies that pass the FUP checks, so this message can appear even when
        ' the agency has policies.
        If n = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, u.strCompany)
        End If

        Label2.Text = CStr(n)
        ' The form-level totalPremium and totalComm keep the sums after the locals are reset below.
        totalPremium = total
        totalComm = totcommi

        total = 0
        totcommi = 0
        Finally
        cn4.Close()
        End Try
    End Sub


End Class
