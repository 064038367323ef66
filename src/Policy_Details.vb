' Lists family, company or sub-agent records in the TotalFamily grid, each with a count of its
' rows in NewPolicyMaster, and clicking a listed row fills D3 with that record's policies. The
' radio buttons pick which list to show, and the same radio state is read again in AllPolDetails
' to pick the filter column, so the selection must not change between loading the list and
' clicking a row. Button1 passes D3 and the count in txtPolicies to Pdfpages.Test to print a
' report. Every query opens and closes its own connection built from strConnAgent.
Imports System.Data.OleDb
Public Class Policy_Details
    ''' <summary>
    ''' Row index of the last clicked TotalFamily cell, set in TotalFamily_CellClick.
    ''' </summary>
    Dim DR1 As Integer
    ''' <summary>
    ''' After Clear, Rows.Add appends at index ROW, so ROW always points at the row just added. Each
    ''' record also runs CountAllDetails on a second connection while this reader is still open, so
    ''' a list of N families costs N+1 queries.
    ''' </summary>
    Private Sub ShowFamilyChart()

        TotalFamily.Rows.Clear()
        Dim ROW As Integer = 0
        Dim s As String = "select * from NewFamilyMaster order by FamilyCode asc"
        Dim Scn1 As OleDbConnection = New OleDbConnection(strConnAgent)
        Dim Dcm1 As OleDbCommand
        Dim Drd1 As OleDbDataReader
        If Scn1.State = ConnectionState.Closed Then Scn1.Open()
        Dcm1 = New OleDbCommand(s, Scn1)
        Drd1 = Dcm1.ExecuteReader
        While Drd1.Read
            TotalFamily.Rows.Add()
            TotalFamily.Rows(ROW).Cells(0).Value = Common.Null(Drd1.Item("FamilyCode"))
            TotalFamily.Rows(ROW).Cells(1).Value = Common.Null(Drd1.Item("FamilyName"))
            TotalFamily.Rows(ROW).Cells(2).Value = Common.Null(Drd1.Item("FamilyAdd1"))
            TotalFamily.Rows(ROW).Cells(3).Value = Common.Null(Drd1.Item("FamilyAdd2"))
            TotalFamily.Rows(ROW).Cells(4).Value = Common.Null(Drd1.Item("FamilyAdd3"))
            TotalFamily.Rows(ROW).Cells(5).Value = Common.Null(Drd1.Item("FamilyMob"))
            TotalFamily.Rows(ROW).Cells(6).Value = Common.Null(Drd1.Item("FamilyTel"))
            TotalFamily.Rows(ROW).Cells(7).Value = Common.Null(Drd1.Item("FamilyEmail"))
            Dim xCode As String = Common.Null(Drd1.Item("FamilyCode"))
            ' Column 8 holds how many policies carry this family code in CusFamilyCode.
            Dim xCount As Integer = CountAllDetails("CusFamilyCode", xCode)
            TotalFamily.Rows(ROW).Cells(8).Value = CStr(xCount)
            ROW = ROW + 1
        End While

        Dcm1.Dispose()
        Dcm1 = Nothing

        Scn1.Close()
        Scn1.Dispose()
        Scn1 = Nothing

    End Sub

    ''' <summary>
    ''' Gets its result by reading every matching row and counting one per Read, so no matches
    ''' returns 0. FieldName is pasted into the SQL text and must be a real column name; the callers
    ''' here pass only fixed column names.
    ''' </summary>
    Private Function CountAllDetails(ByVal FieldName As String, ByVal FindValue As String) As Integer

        Dim Count As Integer = 0
        Dim Dcm As OleDbCommand
        Dim Drd As OleDbDataReader
        Dim s As String = "select * from NewPolicyMaster where " & FieldName & "=?"
        Dim Scn As OleDbConnection = New OleDbConnection(strConnAgent)
        If Scn.State = ConnectionState.Closed Then Scn.Open()
        Dcm = New OleDbCommand(s, Scn)
        ' OleDb binds '?' placeholders by position, so the name given here does not matter. A
        ' Nothing value is sent as an empty string.
        Dcm.Parameters.AddWithValue("?", If(FindValue, ""))
        Drd = Dcm.ExecuteReader
        While Drd.Read
            Count = Count + 1
        End While

        Dcm.Dispose()
        Dcm = Nothing

        Scn.Close()
        Scn.Dispose()
        Scn = Nothing
        Return Count
    End Function
    ''' <summary>
    ''' Same steps as ShowFamilyChart, filled from NewCompanyMaster and counted against
    ''' CusCompanyCode.
    ''' </summary>
    Private Sub ShowCompanyChart()
        TotalFamily.Rows.Clear()
        Dim ROW As Integer = 0
        Dim s As String = "select * from NewCompanyMaster order by ComCode asc"
        Dim Scn1 As OleDbConnection = New OleDbConnection(strConnAgent)
        Dim Dcm1 As OleDbCommand
        Dim Drd1 As OleDbDataReader
        If Scn1.State = ConnectionState.Closed Then Scn1.Open()
        Dcm1 = New OleDbCommand(s, Scn1)
        Drd1 = Dcm1.ExecuteReader
        While Drd1.Read
            TotalFamily.Rows.Add()
            TotalFamily.Rows(ROW).Cells(0).Value = Common.Null(Drd1.Item("ComCode"))
            TotalFamily.Rows(ROW).Cells(1).Value = Common.Null(Drd1.Item("ComName"))
            TotalFamily.Rows(ROW).Cells(2).Value = Common.Null(Drd1.Item("ComAdd1"))
            TotalFamily.Rows(ROW).Cells(3).Value = Common.Null(Drd1.Item("ComAdd2"))
            TotalFamily.Rows(ROW).Cells(4).Value = Common.Null(Drd1.Item("ComAdd3"))
            TotalFamily.Rows(ROW).Cells(5).Value = Common.Null(Drd1.Item("ComConPersionMob"))
            TotalFamily.Rows(ROW).Cells(6).Value = Common.Null(Drd1.Item("ComLand"))
            TotalFamily.Rows(ROW).Cells(7).Value = Common.Null(Drd1.Item("ComEmail"))
            Dim xCode As String = Common.Null(Drd1.Item("ComCode"))
            Dim xCount As Integer = CountAllDetails("CusCompanyCode", xCode)
            TotalFamily.Rows(ROW).Cells(8).Value = CStr(xCount)
            ROW = ROW + 1
        End While

        Dcm1.Dispose()
        Dcm1 = Nothing

        Scn1.Close()
        Scn1.Dispose()
        Scn1 = Nothing
    End Sub
    ''' <summary>
    ''' Same steps as ShowFamilyChart, filled from NewSubAgentMaster and counted against
    ''' CusSubAgentCode.
    ''' </summary>
    Private Sub ShowAgentChart()
        TotalFamily.Rows.Clear()
        Dim ROW As Integer = 0
        Dim s As String = "select * from NewSubAgentMaster order by SACode asc"
        Dim Scn1 As OleDbConnection = New OleDbConnection(strConnAgent)
        Dim Dcm1 As OleDbCommand
        Dim Drd1 As OleDbDataReader
        If Scn1.State = ConnectionState.Closed Then Scn1.Open()
        Dcm1 = New OleDbCommand(s, Scn1)
        Drd1 = Dcm1.ExecuteReader
        While Drd1.Read
            TotalFamily.Rows.Add()
            TotalFamily.Rows(ROW).Cells(0).Value = Common.Null(Drd1.Item("SACode"))
            TotalFamily.Rows(ROW).Cells(1).Value = Common.Null(Drd1.Item("SAName"))
            TotalFamily.Rows(ROW).Cells(2).Value = Common.Null(Drd1.Item("SAAdd1"))
            TotalFamily.Rows(ROW).Cells(3).Value = Common.Null(Drd1.Item("SAAdd2"))
            TotalFamily.Rows(ROW).Cells(4).Value = Common.Null(Drd1.Item("SAAdd3"))
            TotalFamily.Rows(ROW).Cells(5).Value = Common.Null(Drd1.Item("SAMob"))
            ' No telephone field is read for sub-agents, so column 6 is left blank to keep the
            ' shared grid layout.
            TotalFamily.Rows(ROW).Cells(6).Value = ""
            TotalFamily.Rows(ROW).Cells(7).Value = Common.Null(Drd1.Item("SAEmail"))
            Dim xCode As String = Common.Null(Drd1.Item("SACode"))
            Dim xCount As Integer = CountAllDetails("CusSubAgentCode", xCode)
            TotalFamily.Rows(ROW).Cells(8).Value = CStr(xCount)
            ROW = ROW + 1
        End While

        Dcm1.Dispose()
        Dcm1 = Nothing

        Scn1.Close()
        Scn1.Dispose()
        Scn1 = Nothing
    End Sub
    Private Sub details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking this raises RadioButton1_CheckedChanged, which sets the button text to "Show
        ' Family" before the form is shown.
        RadioButton1.Checked = True
        ' The agency combo is filled only when CountAgency reports at least one agency.
        If PerFectNew.CountAgency() = 0 Then Exit Sub
        PerFectNew.FillAgeents(ComboAgencyCode)
    End Sub

    Private Sub TotalFamily_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TotalFamily.CellClick
        ' CurrentCell can be Nothing, for example when the grid has no rows.
        If TotalFamily.CurrentCell Is Nothing Then Exit Sub
        DR1 = TotalFamily.CurrentCell.RowIndex
        ' Column 0 holds the code of the listed record (FamilyCode, ComCode or SACode), which
        ' AllPolDetails uses as its filter value.
        Dim x1 As String = CStr(TotalFamily.Item(0, DR1).Value)
        Dim xVal1 As String = x1
        AllPolDetails(xVal1)
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then btnShowAllPoliciesofSelectedCustomer.Text = "Show Family"
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then btnShowAllPoliciesofSelectedCustomer.Text = "Show Company"
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then btnShowAllPoliciesofSelectedCustomer.Text = "Show Sub Agents"
    End Sub


    Private Sub btnShowAllPoliciesofSelectedCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAllPoliciesofSelectedCustomer.Click
        ' Clears the old policy list so it is not left beside a newly loaded master list.
        D3.Rows.Clear()
        If RadioButton1.Checked Then ShowFamilyChart()
        If RadioButton2.Checked Then ShowCompanyChart()
        If RadioButton3.Checked Then ShowAgentChart()
    End Sub

    ''' <summary>
    ''' Shows every policy whose family, company or sub-agent code equals a, then writes the row
    ''' count to txtPolicies.
    ''' </summary>
    Private Sub AllPolDetails(ByVal a As String)
        D3.Rows.Clear()

        Dim Count As Integer
        Dim FieldName As String = ""
        ' The column is chosen from the radio state at click time, so it matches the codes in
        ' TotalFamily only if the selection is unchanged since the list was loaded.
        If RadioButton1.Checked Then FieldName = "CusFamilyCode"
        If RadioButton2.Checked Then FieldName = "CusCompanyCode"
        If RadioButton3.Checked Then FieldName = "CusSubAgentCode"
        Dim s As String = "select * from NewPolicyMaster where " & FieldName & "=?"
        Dim Scn As OleDbConnection = New OleDbConnection(strConnAgent)
        If Scn.State = ConnectionState.Closed Then Scn.Open()
        Count = 0
        Dim Dcm As OleDbCommand = New OleDbCommand(s, Scn)
        Dcm.Parameters.AddWithValue("?", If(a, ""))
        Dim Drd As OleDbDataReader = Dcm.ExecuteReader


        Dim PolNo As String
        Dim CusName, DOC, Sumassured, Plan, Premium, Mode, FUP, DOM, AgnCode As String
        While Drd.Read
            PolNo = CStr(Drd.Item("PolicyNumber"))
            ' Mid from position 1 with length 20 keeps at most 20 characters, so a 25-character
            ' name shows only its first 20.
            CusName = Mid(CStr(Drd.Item("CusName")), 1, 20)
            DOC = CStr(Drd.Item("DOC"))
            Sumassured = CStr(Drd.Item("SumAssured"))
            ' Joins three fields with dots; plan code 14, term 20 and PPT 16 give "14.20.16".
            Plan = CStr(Drd.Item("PlanCode")) & "." & CStr(Drd.Item("Term")) & "." & CStr(Drd.Item("PPT"))
            Premium = CStr(Drd.Item("Premium"))
            Mode = CStr(Drd.Item("Mode"))
            FUP = CStr(Drd.Item("FUP"))
            DOM = CStr(Drd.Item("DOM"))
            AgnCode = CStr(Drd.Item("AgencyCode"))

            ' Ten values fill D3's ten columns; the last, Remarks, is always empty.
            D3.Rows.Add(PolNo, CusName, DOC, Sumassured, Plan, Premium, Mode, FUP, DOM, "")
        End While


        Dcm.Dispose()
        Dcm = Nothing

        Scn.Close()
        Scn.Dispose()
        Scn = Nothing
        ' Button1 uses this text both to check that there is data and as the row count for the
        ' PDF.
        txtPolicies.Text = CStr(D3.RowCount)

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Header line for the report, built from the agency currently shown in the combo.
        Dim xCode As String = "Agency Code :   " & ComboAgencyCode.Text & "   "
        ' An empty box means no policy list has been loaded yet, and "0" means the last lookup
        ' found nothing.
        If txtPolicies.Text = "" Or txtPolicies.Text = "0" Then
            MsgBox("Record Not Found.......", vbInformation, strCompany)
            Exit Sub
        End If
        ' The column index, position and heading arrays each have ten entries, one per D3 column
        ' in the order the rows were added; the heading for column 8 names the DOM field as the
        ' maturity date.
        Pdfpages.Test(D3, CInt(Val(txtPolicies.Text)), 10, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, New Integer() {50, 110, 300, 355, 410, 470, 520, 570, 630, 700}, 70, 25, New String() {"Policy No.", "Policy Holder Name", "D.O.C.", "Sum Assured", "Plan/Term/PPT", "Premium", "Mode", "F.U.P.", "Maturity Date", "Remarks"}, "Policy Details", xCode, New String() {"", "", "", "", "", "", "", "", "", ""})

    End Sub

    Private Sub TotalFamily_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TotalFamily.CellContentClick

    End Sub
End Class
