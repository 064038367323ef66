' Sets the report grid's columns for each numbered report type, and fills the grid with policies
' whose FUP falls in a chosen date range. AddColumns reads ReportType to pick a column layout.
' DueReport builds a SQL filter, reads joined policy and customer rows through OleDb, and writes
' each row to both DataGridView1 and PDFArray while summing premium and commission into the form's
' totals. DueReport's grid rows hold twelve values in the order used by the twelve-column layouts
' (types 1, 9, 10 and 11). NV turns database nulls into empty strings for every field read.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb

Partial Public Class ABC_New_Reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows for PDF output, rebuilt by DueReport alongside the grid; each array holds the grid
    ''' row's values followed by a formatted address line.
    ''' </summary>
    Public PDFArray As New List(Of String())

    ''' <summary>
    ''' The grid whose columns AddColumns defines and whose rows DueReport fills.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

#Region "Due Report"
    ''' <summary>
    ''' Chooses a column layout from the ReportType string. The branches are separate If blocks, but
    ''' each compares against a different literal, so at most one runs; a ReportType outside "1" to
    ''' "14" leaves the grid's columns as they were. Setting ColumnCount first grows or trims the
    ''' grid to the layout's size, and every column up to that count is then renamed and resized, so
    ''' no header from an earlier layout survives.
    ''' </summary>
    Public Sub AddColumns()
        ' Twelve columns: the base policy fields plus Premium(+Tax), in the same order that
        ' DueReport adds row values.
        If ReportType.Equals("1") Then
            DataGridView1.ColumnCount = 12
            DataGridView1.Columns(0).Name = "Sr.No"
            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Name = "Policy Number"
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Name = "Name"
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Name = "Sum Assured"
            DataGridView1.Columns(3).Width = 90
            DataGridView1.Columns(4).Name = "Plan Term PPT"
            DataGridView1.Columns(4).Width = 105
            DataGridView1.Columns(5).Name = "DOC"
            DataGridView1.Columns(5).Width = 80
            DataGridView1.Columns(6).Name = "FUP"
            DataGridView1.Columns(6).Width = 80
            DataGridView1.Columns(7).Name = "Mode"
            DataGridView1.Columns(7).Width = 90
            DataGridView1.Columns(8).Name = "Premium"
            DataGridView1.Columns(8).Width = 90
            DataGridView1.Columns(9).Name = "Premium(+Tax)"
            DataGridView1.Columns(9).Width = 90
            DataGridView1.Columns(10).Name = "Mobile No"
            DataGridView1.Columns(10).Width = 90
            DataGridView1.Columns(11).Name = "Agency Code"
            DataGridView1.Columns(11).Width = 80
        End If
        ' Types 2 to 5 share one fifteen-column layout that replaces Premium(+Tax) with instalment
        ' count, late fee, total amount and a validity date.
        If ReportType.Equals("2") Or ReportType.Equals("3") Or ReportType.Equals("4") Or ReportType.Equals("5") Then
            DataGridView1.ColumnCount = 15
            DataGridView1.Columns(0).Name = "Sr.No"
            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Name = "Policy Number"
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Name = "Name"
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Name = "Sum Assured"
            DataGridView1.Columns(3).Width = 90
            DataGridView1.Columns(4).Name = "Plan Term PPT"
            DataGridView1.Columns(4).Width = 105
            DataGridView1.Columns(5).Name = "DOC"
            DataGridView1.Columns(5).Width = 80
            DataGridView1.Columns(6).Name = "FUP"
            DataGridView1.Columns(6).Width = 80
            DataGridView1.Columns(7).Name = "Mode"
            DataGridView1.Columns(7).Width = 90
            DataGridView1.Columns(8).Name = "Premium"
            DataGridView1.Columns(8).Width = 90
            DataGridView1.Columns(9).Name = "No Of Inst."
            DataGridView1.Columns(9).Width = 90
            DataGridView1.Columns(10).Name = "Late Fee"
            DataGridView1.Columns(10).Width = 90
            DataGridView1.Columns(11).Name = "Total Amount"
            DataGridView1.Columns(11).Width = 90
            DataGridView1.Columns(12).Name = "Valid Upto"
            DataGridView1.Columns(12).Width = 90
            DataGridView1.Columns(13).Name = "Mobile No"
            DataGridView1.Columns(13).Width = 90
            DataGridView1.Columns(14).Name = "Agency Code"
            DataGridView1.Columns(14).Width = 80
        End If
        ' Thirteen columns: the base layout with Maturity Date inserted at index 7, which shifts
        ' Mode and every later column one place right.
        If ReportType.Equals("6") Then
            DataGridView1.ColumnCount = 13
            DataGridView1.Columns(0).Name = "Sr.No"
            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Name = "Policy Number"
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Name = "Name"
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Name = "Sum Assured"
            DataGridView1.Columns(3).Width = 90
            DataGridView1.Columns(4).Name = "Plan Term PPT"
            DataGridView1.Columns(4).Width = 105
            DataGridView1.Columns(5).Name = "DOC"
            DataGridView1.Columns(5).Width = 80
            DataGridView1.Columns(6).Name = "FUP"
            DataGridView1.Columns(6).Width = 80
            DataGridView1.Columns(7).Name = "Maturity Date"
            DataGridView1.Columns(7).Width = 80
            DataGridView1.Columns(8).Name = "Mode"
            DataGridView1.Columns(8).Width = 90
            DataGridView1.Columns(9).Name = "Premium"
            DataGridView1.Columns(9).Width = 90
            DataGridView1.Columns(10).Name = "Premium(+Tax)"
            DataGridView1.Columns(10).Width = 90
            DataGridView1.Columns(11).Name = "Mobile No"
            DataGridView1.Columns(11).Width = 90
            DataGridView1.Columns(12).Name = "Agency Code"
            DataGridView1.Columns(12).Width = 80
        End If
        ' Fourteen columns: SB Due Date and SB Amount take indexes 7 and 8, pushing Mode to index
        ' 9 and Agency Code to index 13.
        If ReportType.Equals("7") Then
            DataGridView1.ColumnCount = 14
            DataGridView1.Columns(0).Name = "Sr.No"
            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Name = "Policy Number"
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Name = "Name"
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Name = "Sum Assured"
            DataGridView1.Columns(3).Width = 90
            DataGridView1.Columns(4).Name = "Plan Term PPT"
            DataGridView1.Columns(4).Width = 105
            DataGridView1.Columns(5).Name = "DOC"
            DataGridView1.Columns(5).Width = 80
            DataGridView1.Columns(6).Name = "FUP"
            DataGridView1.Columns(6).Width = 80

            DataGridView1.Columns(7).Name = "SB Due Date"
            DataGridView1.Columns(7).Width = 80
            DataGridView1.Columns(8).Name = "SB Amount"
            DataGridView1.Columns(8).Width = 80
            DataGridView1.Columns(9).Name = "Mode"
            DataGridView1.Columns(9).Width = 90
            DataGridView1.Columns(10).Name = "Premium"
            DataGridView1.Columns(10).Width = 90
            DataGridView1.Columns(11).Name = "Premium(+Tax)"
            DataGridView1.Columns(11).Width = 90
            DataGridView1.Columns(12).Name = "Mobile No"
            DataGridView1.Columns(12).Width = 90
            DataGridView1.Columns(13).Name = "Agency Code"
            DataGridView1.Columns(13).Width = 80
        End If
        ' Same thirteen-column layout as type 6.
        If ReportType.Equals("8") Then
            DataGridView1.ColumnCount = 13
            DataGridView1.Columns(0).Name = "Sr.No"
            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Name = "Policy Number"
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Name = "Name"
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Name = "Sum Assured"
            DataGridView1.Columns(3).Width = 90
            DataGridView1.Columns(4).Name = "Plan Term PPT"
            DataGridView1.Columns(4).Width = 105
            DataGridView1.Columns(5).Name = "DOC"
            DataGridView1.Columns(5).Width = 80
            DataGridView1.Columns(6).Name = "FUP"
            DataGridView1.Columns(6).Width = 80
            DataGridView1.Columns(7).Name = "Maturity Date"
            DataGridView1.Columns(7).Width = 80
            DataGridView1.Columns(8).Name = "Mode"
            DataGridView1.Columns(8).Width = 90
            DataGridView1.Columns(9).Name = "Premium"
            DataGridView1.Columns(9).Width = 90
            DataGridView1.Columns(10).Name = "Premium(+Tax)"
            DataGridView1.Columns(10).Width = 90
            DataGridView1.Columns(11).Name = "Mobile No"
            DataGridView1.Columns(11).Width = 90
            DataGridView1.Columns(12).Name = "Agency Code"
            DataGridView1.Columns(12).Width = 80
        End If
        ' Types 9, 10 and 11 use the same twelve columns as type 1.
        If ReportType.Equals("9") Then
            DataGridView1.ColumnCount = 12
            DataGridView1.Columns(0).Name = "Sr.No"
            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Name = "Policy Number"
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Name = "Name"
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Name = "Sum Assured"
            DataGridView1.Columns(3).Width = 90
            DataGridView1.Columns(4).Name = "Plan Term PPT"
            DataGridView1.Columns(4).Width = 105
            DataGridView1.Columns(5).Name = "DOC"
            DataGridView1.Columns(5).Width = 80
            DataGridView1.Columns(6).Name = "FUP"
            DataGridView1.Columns(6).Width = 80
            DataGridView1.Columns(7).Name = "Mode"
            DataGridView1.Columns(7).Width = 90
            DataGridView1.Columns(8).Name = "Premium"
            DataGridView1.Columns(8).Width = 90
            DataGridView1.Columns(9).Name = "Premium(+Tax)"
            DataGridView1.Columns(9).Width = 90
            DataGridView1.Columns(10).Name = "Mobile No"
            DataGridView1.Columns(10).Width = 90
            DataGridView1.Columns(11).Name = "Agency Code"
            DataGridView1.Columns(11).Width = 80
        End If
        If ReportType.Equals("10") Then
            DataGridView1.ColumnCount = 12
            DataGridView1.Columns(0).Name = "Sr.No"
            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Name = "Policy Number"
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Name = "Name"
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Name = "Sum Assured"
            DataGridView1.Columns(3).Width = 90
            DataGridView1.Columns(4).Name = "Plan Term PPT"
            DataGridView1.Columns(4).Width = 105
            DataGridView1.Columns(5).Name = "DOC"
            DataGridView1.Columns(5).Width = 80
            DataGridView1.Columns(6).Name = "FUP"
            DataGridView1.Columns(6).Width = 80
            DataGridView1.Columns(7).Name = "Mode"
            DataGridView1.Columns(7).Width = 90
            DataGridView1.Columns(8).Name = "Premium"
            DataGridView1.Columns(8).Width = 90
            DataGridView1.Columns(9).Name = "Premium(+Tax)"
            DataGridView1.Columns(9).Width = 90
            DataGridView1.Columns(10).Name = "Mobile No"
            DataGridView1.Columns(10).Width = 90
            DataGridView1.Columns(11).Name = "Agency Code"
            DataGridView1.Columns(11).Width = 80
        End If
        If ReportType.Equals("11") Then
            DataGridView1.ColumnCount = 12
            DataGridView1.Columns(0).Name = "Sr.No"
            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Name = "Policy Number"
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Name = "Name"
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Name = "Sum Assured"
            DataGridView1.Columns(3).Width = 90
            DataGridView1.Columns(4).Name = "Plan Term PPT"
            DataGridView1.Columns(4).Width = 105
            DataGridView1.Columns(5).Name = "DOC"
            DataGridView1.Columns(5).Width = 80
            DataGridView1.Columns(6).Name = "FUP"
            DataGridView1.Columns(6).Width = 80
            DataGridView1.Columns(7).Name = "Mode"
            DataGridView1.Columns(7).Width = 90
            DataGridView1.Columns(8).Name = "Premium"
            DataGridView1.Columns(8).Width = 90
            DataGridView1.Columns(9).Name = "Premium(+Tax)"
            DataGridView1.Columns(9).Width = 90
            DataGridView1.Columns(10).Name = "Mobile No"
            DataGridView1.Columns(10).Width = 90
            DataGridView1.Columns(11).Name = "Agency Code"
            DataGridView1.Columns(11).Width = 80
        End If
        ' Same thirteen-column layout as types 6 and 8.
        If ReportType.Equals("12") Then
            DataGridView1.ColumnCount = 13
            DataGridView1.Columns(0).Name = "Sr.No"
            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Name = "Policy Number"
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Name = "Name"
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Name = "Sum Assured"
            DataGridView1.Columns(3).Width = 90
            DataGridView1.Columns(4).Name = "Plan Term PPT"
            DataGridView1.Columns(4).Width = 105
            DataGridView1.Columns(5).Name = "DOC"
            DataGridView1.Columns(5).Width = 80
            DataGridView1.Columns(6).Name = "FUP"
            DataGridView1.Columns(6).Width = 80
            DataGridView1.Columns(7).Name = "Maturity Date"
            DataGridView1.Columns(7).Width = 80
            DataGridView1.Columns(8).Name = "Mode"
            DataGridView1.Columns(8).Width = 90
            DataGridView1.Columns(9).Name = "Premium"
            DataGridView1.Columns(9).Width = 90
            DataGridView1.Columns(10).Name = "Premium(+Tax)"
            DataGridView1.Columns(10).Width = 90
            DataGridView1.Columns(11).Name = "Mobile No"
            DataGridView1.Columns(11).Width = 90
            DataGridView1.Columns(12).Name = "Agency Code"
            DataGridView1.Columns(12).Width = 80
        End If
        ' Only six columns: index 3 holds a birth date in place of the policy detail columns.
        If ReportType.Equals("13") Then
            DataGridView1.ColumnCount = 6
            DataGridView1.Columns(0).Name = "Sr.No"
            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Name = "Policy Number"
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Name = "Name"
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Name = "Birth Date"
            DataGridView1.Columns(3).Width = 90
            DataGridView1.Columns(4).Name = "Mobile No"
            DataGridView1.Columns(4).Width = 90
            DataGridView1.Columns(5).Name = "Agency Code"
            DataGridView1.Columns(5).Width = 80
        End If
        ' Same six-column shape as type 13, with the anniversary date at index 3.
        If ReportType.Equals("14") Then
            DataGridView1.ColumnCount = 6
            DataGridView1.Columns(0).Name = "Sr.No"
            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Name = "Policy Number"
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Name = "Name"
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Name = "Anniversary Date"
            DataGridView1.Columns(3).Width = 90
            DataGridView1.Columns(4).Name = "Mobile No"
            DataGridView1.Columns(4).Width = 90
            DataGridView1.Columns(5).Name = "Agency Code"
            DataGridView1.Columns(5).Width = 80
        End If
    End Sub


    ''' <summary>
    ''' Converts a reader value to text: DBNull becomes the empty string and any other value goes
    ''' through CStr. Because callers assign the result to String variables, blank checks in
    ''' DueReport treat a null column exactly like an empty one.
    ''' </summary>
    Function NV(NullVals As Object) As Object
        If IsDBNull(NullVals) Then
            NV = ""
        Else
            NV = CStr(NullVals)
        End If
    End Function

    ''' <summary>
    ''' Reloads the grid and PDFArray with policies for the agency code in GDComboAgencyCode, then
    ''' shows the row count and the summed premium and commission. The running totals, grid rows and
    ''' PDF rows are cleared first, so repeated runs do not accumulate.
    ''' </summary>
    Public Sub DueReport()
        totalPrem = 0
        totalComm = 0
        DataGridView1.Rows.Clear()
        PDFArray.Clear()
        Dim count As Integer = 0
        Dim conn As OleDbConnection
        Dim reader As OleDbDataReader
        Dim SQL As String
        Dim Wn, order As String
        ' Every fragment appended to Wn ends in And, so the clause depends on the agency-code test
        ' that the query text appends last; whatever AddMode() returns is placed ahead of all
        ' other conditions.
        Wn = ""
        order = ""
        Wn = Wn & AddMode()
        ' These exclusions drop policies whose FUP is a placeholder, empty, or shorter than a
        ' ten-character date. They also drop single-premium policies and rows with a zero term or
        ' paying term.
        Wn = Wn & "NOT FUP='00/00/0000' And "
        Wn = Wn & "NOT FUP='' And "
        Wn = Wn & "NOT LEN(FUP) < 10 And "
        Wn = Wn & "NOT Mode='Single' And "
        Wn = Wn & "NOT Term=0 And "
        Wn = Wn & "NOT PPT=0 And "
        ' J_FUP, J_NDOM, Current and P_NDOM are concatenated as raw SQL expressions, so each must
        ' be valid SQL within this query.
        Wn = Wn & "(" & J_FUP & " < " & J_NDOM & ") AND "
        Wn = Wn & "(" & Current & " < " & J_NDOM & ") AND "
        Wn = Wn & "(" & Current & " < " & P_NDOM & ") AND "
        ' Both date bounds are inclusive: a FUP equal to either picker's date, after conversion by
        ' DTD, is kept.
        Wn = Wn & "(" & J_FUP & " >= " & DTD(DateTimePicker1.Text) & ") And "
        Wn = Wn & "(" & J_FUP & " <= " & DTD(DateTimePicker2.Text) & ") And "
        ' OrderBy() supplies the sort clause, which the query places after the final condition.
        order = order & OrderBy()
        ' SELECT * over the join returns the columns of both tables; the agency code is the only ?
        ' placeholder.
        SQL = "Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " & Wn & " NewPolicyMaster.AgencyCode=? " & order & ""

        conn = New OleDbConnection(strConnAgent)
        Try
        ' A freshly constructed connection starts closed, so this check always leads to Open.
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        Dim cmd As New OleDbCommand(SQL, conn)
        ' OleDb binds placeholders by position, not by name, so this single parameter fills the
        ' one ? regardless of the @AgencyCode label.
        cmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        reader = cmd.ExecuteReader()
        While reader.Read
            ' count serves both as the serial number shown in Sr.No and as the total reported
            ' after the loop.
            count = count + 1

            Dim Policy_No As String = NV(reader.Item("PolicyNumber"))
            ' The name is read with its table prefix so that the policy table's CusName is used
            ' when both joined tables have a column of that name.
            Dim Name As String = NV(reader.Item("NewPolicyMaster.CusName"))
            Dim DOC As String = NV(reader.Item("DOC"))

            Dim DOM As String = NV(reader.Item("DOM"))
            Dim FUP As String = NV(reader.Item("FUP"))


            Dim PlanCode As String = NV(reader.Item("PlanCode"))


            Dim SumAss As String = NV(reader.Item("SumAssured"))
            Dim Term As String = NV(reader.Item("Term"))
            Dim PPT As String = NV(reader.Item("PPT"))
            Dim Mode As String = NV(reader.Item("Mode"))
            Dim Premium As String = NV(reader.Item("Premium"))
            Dim agencyCode As String = NV(reader.Item("AgencyCode"))
            Dim StatusCode As String = NV(reader.Item("StatusCode"))
            Dim address As String = NV(reader.Item("CusAdd1"))
            Dim address2 As String = NV(reader.Item("CusAdd2"))
            Dim address3 As String = NV(reader.Item("CusAdd3"))
            Dim Pin As String = NV(reader.Item("CusPIN"))
            Dim Mobile As String = NV(reader.Item("CusMob"))
            Dim DOB As String = NV(reader.Item("CusDOB"))
            Dim MAD As String = NV(reader.Item("CusDOMarr"))
            ' Premium and PlanCode are converted with plain CInt here, so both must hold numeric
            ' text. Blank text from NV would raise an exception, whereas the Val-wrapped
            ' conversions in the commission call below turn blank text into 0.
            Dim PremiumTax As String = PremiumWithTax(CInt(Premium), CInt(PlanCode), DOC, FUP)
            ' Optional parts are appended only when non-blank. For example, parts "12 Main", blank
            ' and "Town" with PIN "400001" give "Address : 12 Main,Town PIN-400001".
            Dim address1 As String = "Address : " & address
            If address2 <> "" Then
                address1 = address1 & "," & address2
            End If
            If address3 <> "" Then
                address1 = address1 & "," & address3
            End If
            If Pin <> "" Then
                address1 = address1 & " PIN-" & Pin
            End If
            ' The premium total uses plain CInt, so Premium must be numeric. The commission call
            ' instead wraps each argument in Val, so a blank Term or PPT reaches Commissions as 0.
            totalPrem = totalPrem + CInt(Premium)
            Dim Comm As Integer = Commissions(CInt(Val(PlanCode)), CInt(Val(Term)), CInt(Val(PPT)), DOC, FUP, CInt(Val(Premium)))
            totalComm = totalComm + Comm
            ' The PDF row carries the same twelve values as the grid row, plus the formatted
            ' address as a thirteenth element. count is stored as text because the list holds
            ' String arrays.
            PDFArray.Add({count, Policy_No, Name, SumAss, PlanCode & " " & Term & " " & PPT, DOC, FUP, Mode, Premium, PremiumTax, Mobile, agencyCode, address1})
            ' The values follow the twelve-column order of report types 1, 9, 10 and 11.
            DataGridView1.Rows.Add(count, Policy_No, Name, SumAss, PlanCode & " " & Term & " " & PPT, DOC, FUP, Mode, Premium, PremiumTax, Mobile, agencyCode)

        End While
        Finally
            ' reader stays Nothing if opening the connection or executing the command throws, so
            ' it is checked before closing. The connection is closed in every case, and any
            ' exception then propagates past the totals below.
            If reader IsNot Nothing Then
                reader.Close()
            End If
            conn.Close()
        End Try
        ' The count and totals are written only after every row has been read without an
        ' exception.
        Totallbl.Text = "Total : " & count
        txtPremium.Text = totalPrem
        txtCommission.Text = totalComm
    End Sub
#End Region

End Class
