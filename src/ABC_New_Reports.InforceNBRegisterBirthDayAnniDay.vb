' Builds four agency reports from a join of the policy and customer tables: policies whose next
' due point falls in a fixed window, policies whose commencement date lies between the two date
' pickers, and customers whose birth or marriage date lies in that range. Each report clears
' DataGridView1 and PDFArray, assembles WHERE text from fragments that each end in "And ", closes
' it with an AgencyCode=? placeholder, and appends OrderBy(). It then binds the combo box's agency
' code and reads the rows, adding each to both outputs and numbering it. The count of rows read
' goes to Totallbl. AddMode turns unchecked mode checkboxes into exclusion clauses for the first
' two reports.
Imports System.Data.OleDb

Partial Public Class ABC_New_Reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists policies for the selected agency that are still running under two separate conditions
    ''' joined by OR: a regular branch for non-Single modes and an optional branch for Single-mode
    ''' policies. Each row also carries a tax-inclusive premium.
    ''' </summary>
    Public Sub InforceReport()

        Dim TotalAgencyCode As Integer = 0
        Dim Countm As Integer = 0
        DataGridView1.Rows.Clear()
        PDFArray.Clear()
        Dim count As Integer = 0
        Dim x As String
        Dim sql As String = ""
        Dim sql1 As String
        Dim sql2 As String = ""
        ' The mode exclusions come first and each ends in "And ". Because AND binds tighter than
        ' OR, they attach only to the regular branch and not to the Single branch appended later.
        sql += AddMode()
        ' The Single branch repeats the Current < J_NDOM test but drops the FUP, PPT and 180-day
        ' tests. It needs its own AgencyCode placeholder because it is ORed rather than nested.
        sql1 = " OR (Mode ='Single' AND NOT Term=0 AND (" & Current & " < " & J_NDOM & ") AND AgencyCode=? ) "

        ' This text is exactly what AddMode appends when CheckBox5 is unchecked. When Single modes
        ' are excluded, the Single branch is dropped, so it cannot bring those policies back
        ' through the OR.
        If sql.Contains("NOT mid(Mode,1,1)='S'") Then
            sql1 = ""
        End If

        ' These checks reject rows whose FUP is the all-zero placeholder text or empty, and rows
        ' with Single mode, zero Term or zero PPT. That leaves Single policies solely to the
        ' optional branch.
        sql += "(NOT FUP='00/00/0000' And "
        sql += "NOT FUP='' And "
        sql += "NOT Mode='Single' And "
        sql += "NOT Term=0 And "
        sql += "NOT PPT=0 And "
        sql += "(" & J_FUP & " < " & J_NDOM & ") AND "
        sql += "(" & Current & " < " & J_NDOM & ") AND "
        sql += "(" & Current & " < " & P_NDOM & ") AND "
        ' This keeps only rows where fewer than 181 days separate Current and J_FUP. For example,
        ' a difference of 180 passes and 181 is excluded. The comparison is in whatever day units
        ' those expressions produce.
        sql += "(180 >= (" & Current & "-" & J_FUP & ")) " 'Give Exact Values of days,you like to see in report
        ' This closing parenthesis matches the one opened before the FUP checks, so the whole
        ' regular branch is one group ahead of the optional OR.
        sql += "AND AgencyCode=? ) "
        sql += sql1

        sql2 += OrderBy()
        x = "Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where "
        x += sql
        x += (sql2 + "")
        Dim cx As New OleDbConnection(u.strConnAgent)
        ' A newly created connection is always closed, so this test always opens it.
        If cx.State = ConnectionState.Closed Then
            cx.Open()
        End If
        Dim cm As New OleDbCommand(x, cx)
        ' OleDb binds "?" placeholders by position, not by name. The first value fills the regular
        ' branch's placeholder.
        cm.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        ' A second value is added only when the Single branch exists. This keeps the parameter
        ' count equal to the number of "?" marks in the text.
        If sql1 <> "" Then
            cm.Parameters.AddWithValue("@AgencyCode2", GDComboAgencyCode.Text)
        End If
        Dim dr As OleDbDataReader = cm.ExecuteReader
        Dim PolicyNumber As String
        Dim CusName As String
        Dim PlanCode As String
        Dim DOC As String
        Dim DOM As String
        Dim FUP As String
        Dim CusAdd1, CusAdd2, CusAdd3, CusAdd, CusPIN, CusMob, AgencyCode, Mode As String
        Dim StatusCode, Term, PPT, CusDOB, CusDOMarr As String
        Dim SumAssured, Premium, PremiumTax As String
        While dr.Read
            count += 1

            PolicyNumber = CStr(NV(dr("PolicyNumber")))
            ' Both tables are selected with .*, so the qualified name reads the customer name from
            ' the policy table.
            CusName = CStr(NV(dr("NewPolicyMaster.CusName")))
            DOC = CStr(NV(dr("DOC")))
            DOM = CStr(NV(dr("DOM")))
            FUP = CStr(NV(dr("FUP")))
            Mode = CStr(NV(dr("Mode")))
            PlanCode = CStr(NV(dr("PlanCode")))
            SumAssured = CStr(NV(dr("SumAssured")))
            Term = CStr(NV(dr("Term")))
            PPT = CStr(NV(dr("PPT")))
            Premium = CStr(NV(dr("Premium")))
            AgencyCode = CStr(NV(dr("AgencyCode")))
            StatusCode = CStr(NV(dr("StatusCode")))
            CusAdd1 = CStr(NV(dr("CusAdd1")))
            CusAdd2 = CStr(NV(dr("CusAdd2")))
            CusAdd3 = CStr(NV(dr("CusAdd3")))
            CusPIN = CStr(NV(dr("CusPIN")))
            CusMob = CStr(NV(dr("CusMob")))
            CusDOB = CStr(NV(dr("CusDOB")))
            CusDOMarr = CStr(NV(dr("CusDOMarr")))

            ' Premium and PlanCode must hold numeric text, because CInt throws on anything else
            ' and that ends the report part-way.
            PremiumTax = CStr(Common.PremiumWithTax(CInt(Premium), CInt(PlanCode), DOC, FUP))

            ' Empty optional parts are skipped so no stray commas appear. For example, lines "A",
            ' "" and "C" with PIN "9" give "Address : A,C PIN-9".
            CusAdd = "Address : " & CusAdd1
            If Not CusAdd2 = "" Then
                CusAdd += "," & CusAdd2
            End If
            If Not CusAdd3 = "" Then
                CusAdd += "," & CusAdd3
            End If
            If Not CusPIN = "" Then
                CusAdd += " PIN-" & CusPIN
            End If

            ' The PDF row holds the same values in the same order as the grid row, plus the built
            ' address as its final entry.
            PDFArray.Add(New String() {CStr(count), PolicyNumber, CusName, SumAssured, PlanCode & " " & Term & " " & PPT, DOC, FUP, Mode, Premium, PremiumTax, CusMob, AgencyCode, CusAdd})

            DataGridView1.Rows.Add(count, PolicyNumber, CusName, SumAssured, PlanCode & " " & Term & " " & PPT, DOC, FUP, Mode, Premium, PremiumTax, CusMob, AgencyCode)
        End While
        cx.Close()
        ' The total is the number of rows read, which is also the last serial number shown.
        Totallbl.Text = "Total : " & CStr(count)

    End Sub
    ''' <summary>
    ''' Lists the agency's policies whose commencement date falls between the two pickers, inclusive
    ''' at both ends, after the mode exclusions from AddMode. Unlike InforceReport, it also shows
    ''' the DOM value.
    ''' </summary>
    Public Sub NBRegister()
        DataGridView1.Rows.Clear()
        PDFArray.Clear()
        Dim count As Integer = 0
        Dim x As String
        Dim sql As String = ""
        Dim sql2 As String = ""
        sql += AddMode()
        ' Both picker texts pass through DTD so they can be compared with J_DOC inside the SQL
        ' text. Each fragment ends in "And " so the agency test can follow directly.
        sql += "(" & J_DOC & " >= " & DTD(DateTimePicker1.Text) & ") And "
        sql += "(" & J_DOC & " <= " & DTD(DateTimePicker2.Text) & ") And "
        sql2 += OrderBy()
        ' The only "?" here is the agency code, so exactly one parameter is bound below.
        x = "Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " & sql & " NewPolicyMaster.AgencyCode=? " & sql2 & ""
        Dim cx As New OleDbConnection(u.strConnAgent)
        If cx.State = ConnectionState.Closed Then
            cx.Open()
        End If
        Dim cm As New OleDbCommand(x, cx)
        cm.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim dr As OleDbDataReader = cm.ExecuteReader
        Dim PolicyNumber As String
        Dim CusName As String
        Dim PlanCode As String
        Dim DOC As String
        Dim DOM As String
        Dim FUP As String
        Dim CusAdd1, CusAdd2, CusAdd3, CusAdd, CusPIN, CusMob, AgencyCode, Mode As String
        Dim StatusCode, Term, PPT, CusDOB, CusDOMarr As String
        Dim SumAssured, Premium, PremiumTax As String
        While dr.Read
            count += 1

            PolicyNumber = CStr(NV(dr("PolicyNumber")))
            CusName = CStr(NV(dr("NewPolicyMaster.CusName")))
            DOC = CStr(NV(dr("DOC")))
            DOM = CStr(NV(dr("DOM")))
            FUP = CStr(NV(dr("FUP")))
            Mode = CStr(NV(dr("Mode")))
            PlanCode = CStr(NV(dr("PlanCode")))
            SumAssured = CStr(NV(dr("SumAssured")))
            Term = CStr(NV(dr("Term")))
            PPT = CStr(NV(dr("PPT")))
            Premium = CStr(NV(dr("Premium")))
            AgencyCode = CStr(NV(dr("AgencyCode")))
            StatusCode = CStr(NV(dr("StatusCode")))
            CusAdd1 = CStr(NV(dr("CusAdd1")))
            CusAdd2 = CStr(NV(dr("CusAdd2")))
            CusAdd3 = CStr(NV(dr("CusAdd3")))
            CusPIN = CStr(NV(dr("CusPIN")))
            CusMob = CStr(NV(dr("CusMob")))
            CusDOB = CStr(NV(dr("CusDOB")))
            CusDOMarr = CStr(NV(dr("CusDOMarr")))

            CusAdd = "Address : " & CusAdd1
            If Not CusAdd2 = "" Then
                CusAdd += "," & CusAdd2
            End If
            If Not CusAdd3 = "" Then
                CusAdd += "," & CusAdd3
            End If
            If Not CusPIN = "" Then
                CusAdd += " PIN-" & CusPIN
            End If

            ' As in InforceReport, the tax figure requires numeric Premium and PlanCode text.
            PremiumTax = CStr(Common.PremiumWithTax(CInt(Premium), CInt(PlanCode), DOC, FUP))

            ' DOM sits between FUP and Mode, so both rows here are one column wider than in
            ' InforceReport.
            PDFArray.Add(New String() {CStr(count), PolicyNumber, CusName, SumAssured, PlanCode & " " & Term & " " & PPT, DOC, FUP, DOM, Mode, Premium, PremiumTax, CusMob, AgencyCode, CusAdd})

            DataGridView1.Rows.Add(count, PolicyNumber, CusName, SumAssured, PlanCode & " " & Term & " " & PPT, DOC, FUP, DOM, Mode, Premium, PremiumTax, CusMob, AgencyCode)
        End While
        cx.Close()
        Totallbl.Text = "Total : " & CStr(count)
    End Sub
    Public Sub BirthDay()

        DataGridView1.Rows.Clear()
        PDFArray.Clear()

        Dim count As Integer = 0
        Dim x As String
        Dim sql As String = ""
        Dim sql2 As String = ""
        '' SQL FOR BIRTH DAY
        sql += "(" & J_DOB & " >= " & DOBDOM(DateTimePicker1.Text) & ") And "
        ' Both ends pass through DOBDOM, not DTD, before comparison with J_DOB. The range is
        ' inclusive, and AddMode is not applied, so every payment mode is listed.
        sql += "(" & J_DOB & " <= " & DOBDOM(DateTimePicker2.Text) & ") And "

        sql2 += OrderBy()
        ' A customer appears once for each of their policies under the agency, because the join
        ' yields one row per policy.
        x = "Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " & sql & " NewPolicyMaster.AgencyCode=? " & sql2 & ""
        Dim cx As New OleDbConnection(u.strConnAgent)
        If cx.State = ConnectionState.Closed Then
            cx.Open()
        End If
        Dim cm As New OleDbCommand(x, cx)
        cm.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim dr As OleDbDataReader = cm.ExecuteReader

        Dim PolicyNumber As String
        Dim CusName As String
        Dim PlanCode As String
        Dim DOC As String
        Dim DOM As String
        Dim FUP As String
        Dim CusAdd1, CusAdd2, CusAdd3, CusAdd, CusPIN, CusMob, AgencyCode, Mode As String
        Dim StatusCode, Term, PPT, CusDOB, CusDOMarr As String
        Dim SumAssured, Premium As String
        While dr.Read
            count += 1

            PolicyNumber = CStr(NV(dr("PolicyNumber")))
            CusName = CStr(NV(dr("NewPolicyMaster.CusName")))
            DOC = CStr(NV(dr("DOC")))
            DOM = CStr(NV(dr("DOM")))
            FUP = CStr(NV(dr("FUP")))
            Mode = CStr(NV(dr("Mode")))
            PlanCode = CStr(NV(dr("PlanCode")))
            SumAssured = CStr(NV(dr("SumAssured")))
            Term = CStr(NV(dr("Term")))
            PPT = CStr(NV(dr("PPT")))
            Premium = CStr(NV(dr("Premium")))
            AgencyCode = CStr(NV(dr("AgencyCode")))
            StatusCode = CStr(NV(dr("StatusCode")))
            CusAdd1 = CStr(NV(dr("CusAdd1")))
            CusAdd2 = CStr(NV(dr("CusAdd2")))
            CusAdd3 = CStr(NV(dr("CusAdd3")))
            CusPIN = CStr(NV(dr("CusPIN")))
            CusMob = CStr(NV(dr("CusMob")))
            CusDOB = CStr(NV(dr("CusDOB")))
            CusDOMarr = CStr(NV(dr("CusDOMarr")))

            CusAdd = "Address : " & CusAdd1
            If Not CusAdd2 = "" Then
                CusAdd += "," & CusAdd2
            End If
            If Not CusAdd3 = "" Then
                CusAdd += "," & CusAdd3
            End If
            If Not CusPIN = "" Then
                CusAdd += " PIN-" & CusPIN
            End If
            '' PDF EXPORTING LIST
            PDFArray.Add(New String() {CStr(count), PolicyNumber, CusName, CusDOB, CusMob, AgencyCode, CusAdd})
            ' The grid row holds only serial, policy, name, birth date, mobile and agency. The PDF
            ' row adds the address at the end.
            DataGridView1.Rows.Add(count, PolicyNumber, CusName, CusDOB, CusMob, AgencyCode)
        End While
        cx.Close()
        Totallbl.Text = "Total : " & CStr(count)
    End Sub

    ''' <summary>
    ''' Mirrors BirthDay, but filters on J_DOMR and shows the marriage date, with the same inclusive
    ''' DOBDOM-converted range and no mode exclusions.
    ''' </summary>
    Public Sub AnniDay()

        DataGridView1.Rows.Clear()
        PDFArray.Clear()

        Dim count As Integer = 0
        Dim x As String
        Dim sql As String = ""
        Dim sql2 As String = ""
        '' SQL FOR Anniversary
        sql += "(" & J_DOMR & " >= " & DOBDOM(DateTimePicker1.Text) & ") And "
        sql += "(" & J_DOMR & " <= " & DOBDOM(DateTimePicker2.Text) & ") And "

        sql2 += OrderBy()
        ' The query shape matches BirthDay's, so only the date expression and the displayed column
        ' differ between the two reports.
        x = "Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " & sql & " NewPolicyMaster.AgencyCode=? " & sql2 & ""
        Dim cx As New OleDbConnection(u.strConnAgent)
        If cx.State = ConnectionState.Closed Then
            cx.Open()
        End If
        Dim cm As New OleDbCommand(x, cx)
        cm.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim dr As OleDbDataReader = cm.ExecuteReader

        Dim PolicyNumber As String
        Dim CusName As String
        Dim PlanCode As String
        Dim DOC As String
        Dim DOM As String
        Dim FUP As String
        Dim CusAdd1, CusAdd2, CusAdd3, CusAdd, CusPIN, CusMob, AgencyCode, Mode As String
        Dim StatusCode, Term, PPT, CusDOB, CusDOMarr As String
        Dim SumAssured, Premium As String
        While dr.Read
            count += 1

            PolicyNumber = CStr(NV(dr("PolicyNumber")))
            CusName = CStr(NV(dr("NewPolicyMaster.CusName")))
            DOC = CStr(NV(dr("DOC")))
            DOM = CStr(NV(dr("DOM")))
            FUP = CStr(NV(dr("FUP")))
            Mode = CStr(NV(dr("Mode")))
            PlanCode = CStr(NV(dr("PlanCode")))
            SumAssured = CStr(NV(dr("SumAssured")))
            Term = CStr(NV(dr("Term")))
            PPT = CStr(NV(dr("PPT")))
            Premium = CStr(NV(dr("Premium")))
            AgencyCode = CStr(NV(dr("AgencyCode")))
            StatusCode = CStr(NV(dr("StatusCode")))
            CusAdd1 = CStr(NV(dr("CusAdd1")))
            CusAdd2 = CStr(NV(dr("CusAdd2")))
            CusAdd3 = CStr(NV(dr("CusAdd3")))
            CusPIN = CStr(NV(dr("CusPIN")))
            CusMob = CStr(NV(dr("CusMob")))
            CusDOB = CStr(NV(dr("CusDOB")))
            CusDOMarr = CStr(NV(dr("CusDOMarr")))

            CusAdd = "Address : " & CusAdd1
            If Not CusAdd2 = "" Then
                CusAdd += "," & CusAdd2
            End If
            If Not CusAdd3 = "" Then
                CusAdd += "," & CusAdd3
            End If
            If Not CusPIN = "" Then
                CusAdd += " PIN-" & CusPIN
            End If
            '' PDF EXPORTING LIST
            PDFArray.Add(New String() {CStr(count), PolicyNumber, CusName, CusDOMarr, CusMob, AgencyCode, CusAdd})
            ' The marriage date takes the column that holds the birth date in BirthDay, so the two
            ' reports share a row layout.
            DataGridView1.Rows.Add(count, PolicyNumber, CusName, CusDOMarr, CusMob, AgencyCode)
        End While
        cx.Close()
        Totallbl.Text = "Total : " & CStr(count)
    End Sub

    ''' <summary>
    ''' Returns one "NOT mid(Mode,1,1)='X' And " clause for each unchecked checkbox, matching the
    ''' first letter of Mode. It returns an empty string when all five are checked. The trailing
    ''' "And " on each clause means callers must append at least one further condition.
    ''' </summary>
    Public Function AddMode() As String
        Dim sql As String = ""

        If CheckBox1.Checked = False Then
            sql += "NOT mid(Mode,1,1)='Y' And "
        End If

        If CheckBox2.Checked = False Then
            sql += "NOT mid(Mode,1,1)='H' And "
        End If

        If CheckBox3.Checked = False Then
            sql += "NOT mid(Mode,1,1)='Q' And "
        End If

        If CheckBox4.Checked = False Then
            sql += "NOT mid(Mode,1,1)='M' And "
        End If

        If CheckBox5.Checked = False Then
            ' InforceReport looks for this exact text to decide whether to drop its Single-mode
            ' branch, so changing its spelling changes that report's results.
            sql += "NOT mid(Mode,1,1)='S' And "
        End If
        ' For example, with only CheckBox1 and CheckBox4 checked, the result excludes modes
        ' starting with H, Q and S.
        Return sql
    End Function

End Class
