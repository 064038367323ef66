' Three report routines on the ABC_New_Reports form select policy rows joined to their customer
' rows for the agency code in GDComboAgencyCode, each filtered by its own WHERE clause. Each
' clause is built from fixed text tests plus SQL fragments from AddMode, J_NDOM, J_FUP, J_DOC,
' P_NDOM and Current, and ordered by OrderBy. Every routine first clears DataGridView1 and
' PDFArray, so both always hold the output of the last report run. It then adds one numbered row
' per policy to each and shows the count in Totallbl. Maturity rows carry an extra DOM value that
' the two paid-up reports leave out, so the grid columns must be arranged to match whichever
' report fills them.
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Partial Public Class ABC_New_Reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists policies whose J_NDOM value lies between the DTD forms of DateTimePicker1 and
    ''' DateTimePicker2, with both ends included.
    ''' </summary>
    Sub MaturityDueReport()
        DataGridView1.Rows.Clear()
        ' Clearing PDFArray together with the grid keeps the PDF rows and the grid rows from the
        ' same run in step.
        PDFArray.Clear()
        ' k is the serial number in each row and, after the loop, the total shown in Totallbl.
        Dim k As Integer = 0

        Dim strselect As String
        Dim con As OleDbConnection
        Dim rdr As OleDbDataReader
        Dim SQLWhere As String = ""
        Dim OrderByString As String = ""

        ' Every fragment ends in "And ", so whatever AddMode returns is followed directly by the
        ' next test, and the whole chain is closed by the agency-code test in strselect.
        SQLWhere &= AddMode()
        ' Rows with a zero-style or empty FUP and rows with zero Term or PPT are left out before
        ' any date arithmetic.
        SQLWhere &= "NOT FUP='00/00/0000' And "
        SQLWhere &= "NOT FUP='' And "
        SQLWhere &= "NOT Term=0 And "
        SQLWhere &= "NOT PPT=0 And "
        ' The dates are spliced into the SQL as text. If both pickers hold the same day, only rows
        ' whose J_NDOM equals that single value match.
        SQLWhere &= "(" & J_NDOM & " >= " & DTD(DateTimePicker1.Text) & ") And "
        SQLWhere &= "(" & J_NDOM & " <= " & DTD(DateTimePicker2.Text) & ") And "

        OrderByString &= OrderBy()
        ' The agency code is the only bound value. OLE DB fills the single ? by position, so the
        ' name given in AddWithValue is not used for matching.
        strselect = "Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " & SQLWhere & " NewPolicyMaster.AgencyCode=? " & OrderByString & ""

        con = New OleDbConnection(strConnAgent)

        ' The connection is created just above and so is always closed here. The test therefore
        ' always opens it.
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        Dim cmd As New OleDbCommand(strselect, con)
        cmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        rdr = cmd.ExecuteReader

        While rdr.Read

            k += 1
            Dim PolicyNumber, PlanCode, Term, PPT, DOB, CusName, AgencyCode As String
            Dim Address1, Address2, Address3, PIN, MobileNumber, DOC, DOM, FUP, Paymentmode, Premium, SumAssured, DOMarr, StatusCode, Address As String
            PolicyNumber = NV(rdr.Item("PolicyNumber"))
            ' CusName is read with its NewPolicyMaster prefix because the query returns all
            ' columns of both joined tables.
            CusName = NV(rdr.Item("NewPolicyMaster.CusName"))
            DOC = NV(rdr.Item("DOC"))
            DOM = NV(rdr.Item("DOM"))
            FUP = NV(rdr.Item("FUP"))
            PlanCode = NV(rdr.Item("PlanCode"))
            SumAssured = NV(rdr.Item("SumAssured"))
            Term = NV(rdr.Item("Term"))
            PPT = NV(rdr.Item("PPT"))
            Paymentmode = NV(rdr.Item("Mode"))
            Premium = NV(rdr.Item("Premium"))
            AgencyCode = NV(rdr.Item("AgencyCode"))
            StatusCode = NV(rdr.Item("StatusCode"))
            Address1 = NV(rdr.Item("CusAdd1"))
            Address2 = NV(rdr.Item("CusAdd2"))
            Address3 = NV(rdr.Item("CusAdd3"))
            PIN = NV(rdr.Item("CusPIN"))
            MobileNumber = NV(rdr.Item("CusMob"))
            DOB = NV(rdr.Item("CusDOB"))
            DOMarr = NV(rdr.Item("CusDOMarr"))
            Dim cellPhone As String = "0"
            ' PremiumWithTax works from the plan, DOC and FUP as well as the premium. Its result
            ' is shown next to the raw Premium.
            Dim Premium_withTax As String = PremiumWithTax(Premium, PlanCode, DOC, FUP)
            ' Empty parts are skipped. For example, Address1 "12 Main", Address2 "", Address3
            ' "Town" and PIN "400001" give "Address : 12 Main,Town PIN-400001".
            Address = "Address : " & Address1
            If Not Address2 = "" Then Address &= "," & Address2
            If Not Address3 = "" Then Address &= "," & Address3
            If Not PIN = "" Then Address &= " PIN-" & PIN
            ' The PDF row carries Address as a fourteenth value that the grid row lacks. DOM sits
            ' between FUP and Paymentmode, which shifts every later value one place compared with
            ' the paid-up reports.
            PDFArray.Add({k, PolicyNumber, CusName, SumAssured, PlanCode & " " & Term & " " & PPT, DOC, FUP, DOM, Paymentmode, Premium, Premium_withTax, MobileNumber, AgencyCode, Address})
            DataGridView1.Rows.Add(k, PolicyNumber, CusName, SumAssured, PlanCode & " " & Term & " " & PPT, DOC, FUP, DOM, Paymentmode, Premium, Premium_withTax, MobileNumber, AgencyCode)

        End While

        con.Close()

        ' The total counts the rows read, and each row was also added to both the grid and
        ' PDFArray.
        Totallbl.Text = "Total : " & k
    End Sub
    ''' <summary>
    ''' Lists policies for reduced paid-up. Single-mode policies are excluded, and the date tests
    ''' below decide the rest.
    ''' </summary>
    Sub ReducedPaidupReport()
        DataGridView1.Rows.Clear()
        PDFArray.Clear()
        Dim k As Integer = 0

        Dim strselect As String
        Dim con As OleDbConnection
        Dim rdr As OleDbDataReader
        Dim SQLWhere As String = ""
        Dim OrderByString As String = ""

        SQLWhere &= AddMode()
        SQLWhere &= "NOT FUP='00/00/0000' And "
        SQLWhere &= "NOT FUP='' And "
        SQLWhere &= "NOT Mode='Single' And "
        SQLWhere &= "NOT Term=0 And "
        SQLWhere &= "NOT PPT=0 And "
        ' FUP must fall before J_NDOM, and today, as Current, must fall before both J_NDOM and
        ' P_NDOM.
        SQLWhere &= "(" & J_FUP & " < " & J_NDOM & ") AND "
        SQLWhere &= "(" & Current & " < " & J_NDOM & ") AND "
        SQLWhere &= "(" & Current & " < " & P_NDOM & ") AND "
        ' The rule of ReduPol in day counts: FUP more than six months (180) back and premiums paid
        ' for at least three years (1095). Current and J_FUP are spliced in as SQL expressions, so
        ' their difference is taken in the database.
        SQLWhere &= "((" & Current & "-" & J_FUP & ") > 180) AND "
        ' As an example, a policy whose J_FUP is 1094 days after its J_DOC is left out, while one
        ' at 1095 days is kept.
        SQLWhere &= "((" & J_FUP & "-" & J_DOC & ") >= 1095) AND "

        OrderByString &= OrderBy()
        strselect = "Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " & SQLWhere & " NewPolicyMaster.AgencyCode=? " & OrderByString & ""

        con = New OleDbConnection(strConnAgent)

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        Dim cmd As New OleDbCommand(strselect, con)
        cmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        rdr = cmd.ExecuteReader

        While rdr.Read

            k += 1
            Dim PolicyNumber, PlanCode, Term, PPT, DOB, CusName, AgencyCode As String
            Dim Address1, Address2, Address3, PIN, MobileNumber, DOC, DOM, FUP, Paymentmode, Premium, SumAssured, DOMarr, StatusCode, Address As String
            PolicyNumber = NV(rdr.Item("PolicyNumber"))
            CusName = NV(rdr.Item("NewPolicyMaster.CusName"))
            DOC = NV(rdr.Item("DOC"))
            DOM = NV(rdr.Item("DOM"))
            FUP = NV(rdr.Item("FUP"))
            PlanCode = NV(rdr.Item("PlanCode"))
            SumAssured = NV(rdr.Item("SumAssured"))
            Term = NV(rdr.Item("Term"))
            PPT = NV(rdr.Item("PPT"))
            Paymentmode = NV(rdr.Item("Mode"))
            Premium = NV(rdr.Item("Premium"))
            AgencyCode = NV(rdr.Item("AgencyCode"))
            StatusCode = NV(rdr.Item("StatusCode"))
            Address1 = NV(rdr.Item("CusAdd1"))
            Address2 = NV(rdr.Item("CusAdd2"))
            Address3 = NV(rdr.Item("CusAdd3"))
            PIN = NV(rdr.Item("CusPIN"))
            MobileNumber = NV(rdr.Item("CusMob"))
            DOB = NV(rdr.Item("CusDOB"))
            DOMarr = NV(rdr.Item("CusDOMarr"))
            Dim Premium_withTax As String = PremiumWithTax(Premium, PlanCode, DOC, FUP)
            Address = "Address : " & Address1
            If Not Address2 = "" Then Address &= "," & Address2
            If Not Address3 = "" Then Address &= "," & Address3
            If Not PIN = "" Then Address &= " PIN-" & PIN
            ' No DOM appears here, so Paymentmode is the eighth value in these rows, where it is
            ' the ninth in maturity rows.
            PDFArray.Add({k, PolicyNumber, CusName, SumAssured, PlanCode & " " & Term & " " & PPT, DOC, FUP, Paymentmode, Premium, Premium_withTax, MobileNumber, AgencyCode, Address})
            DataGridView1.Rows.Add(k, PolicyNumber, CusName, SumAssured, PlanCode & " " & Term & " " & PPT, DOC, FUP, Paymentmode, Premium, Premium_withTax, MobileNumber, AgencyCode)

        End While

        ' The reader is not closed on its own. Closing the connection ends the query here.
        con.Close()

        Totallbl.Text = "Total : " & k
    End Sub
    ''' <summary>
    ''' Paid-up policies are chosen by the same conditions as ReducedPaidupReport except for how far
    ''' FUP lies back. A policy more than 1825 days past FUP therefore meets both reports' rules,
    ''' while one between 181 and 1825 days back meets only the reduced one.
    ''' </summary>
    Sub PaidupPoliciesReport()
        DataGridView1.Rows.Clear()
        PDFArray.Clear()
        Dim k As Integer = 0

        Dim strselect As String
        Dim con As OleDbConnection
        Dim rdr As OleDbDataReader
        Dim SQLWhere As String = ""
        Dim OrderByString As String = ""

        SQLWhere &= AddMode()
        SQLWhere &= "NOT FUP='00/00/0000' And "
        SQLWhere &= "NOT FUP='' And "

        SQLWhere &= "NOT Mode='Single' And "
        SQLWhere &= "NOT Term=0 And "
        SQLWhere &= "NOT PPT=0 And "
        SQLWhere &= "(" & J_FUP & " < " & J_NDOM & ") AND "
        SQLWhere &= "(" & Current & " < " & J_NDOM & ") AND "
        SQLWhere &= "(" & Current & " < " & P_NDOM & ") AND "
        ' FUP must be more than 1825 days before Current. At exactly 1825 days the row is left
        ' out, and at 1826 days it is kept.
        SQLWhere &= "((" & Current & "-" & J_FUP & ") > 1825) AND "
        ' The same three years of premium as the reduced paid-up report, which needs FUP only six
        ' months back. The two reports share all the other conditions.
        SQLWhere &= "((" & J_FUP & "-" & J_DOC & ") >= 1095) AND "

        OrderByString &= OrderBy()
        strselect = "Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " & SQLWhere & " NewPolicyMaster.AgencyCode=? " & OrderByString & ""

        con = New OleDbConnection(strConnAgent)

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        Dim cmd As New OleDbCommand(strselect, con)
        cmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        rdr = cmd.ExecuteReader

        While rdr.Read

            k += 1
            Dim PolicyNumber, PlanCode, Term, PPT, DOB, CusName, AgencyCode As String
            Dim Address1, Address2, Address3, PIN, MobileNumber, DOC, DOM, FUP, Paymentmode, Premium, SumAssured, DOMarr, StatusCode, Address As String
            PolicyNumber = NV(rdr.Item("PolicyNumber"))
            CusName = NV(rdr.Item("NewPolicyMaster.CusName"))
            DOC = NV(rdr.Item("DOC"))
            DOM = NV(rdr.Item("DOM"))
            FUP = NV(rdr.Item("FUP"))
            PlanCode = NV(rdr.Item("PlanCode"))
            SumAssured = NV(rdr.Item("SumAssured"))
            Term = NV(rdr.Item("Term"))
            PPT = NV(rdr.Item("PPT"))
            Paymentmode = NV(rdr.Item("Mode"))
            Premium = NV(rdr.Item("Premium"))
            AgencyCode = NV(rdr.Item("AgencyCode"))
            StatusCode = NV(rdr.Item("StatusCode"))
            Address1 = NV(rdr.Item("CusAdd1"))
            Address2 = NV(rdr.Item("CusAdd2"))
            Address3 = NV(rdr.Item("CusAdd3"))
            PIN = NV(rdr.Item("CusPIN"))
            MobileNumber = NV(rdr.Item("CusMob"))
            DOB = NV(rdr.Item("CusDOB"))
            DOMarr = NV(rdr.Item("CusDOMarr"))
            Dim Premium_withTax As String = PremiumWithTax(Premium, PlanCode, DOC, FUP)
            Address = "Address : " & Address1
            If Not Address2 = "" Then Address &= "," & Address2
            If Not Address3 = "" Then Address &= "," & Address3
            If Not PIN = "" Then Address &= " PIN-" & PIN
            ' These rows use the same layout as the reduced paid-up rows, so both reports can
            ' share one PDF column layout.
            PDFArray.Add({k, PolicyNumber, CusName, SumAssured, PlanCode & " " & Term & " " & PPT, DOC, FUP, Paymentmode, Premium, Premium_withTax, MobileNumber, AgencyCode, Address})
            DataGridView1.Rows.Add(k, PolicyNumber, CusName, SumAssured, PlanCode & " " & Term & " " & PPT, DOC, FUP, Paymentmode, Premium, Premium_withTax, MobileNumber, AgencyCode)

        End While

        con.Close()

        ' When no row matches, this shows "Total : 0" and leaves both the grid and PDFArray empty.
        Totallbl.Text = "Total : " & k

    End Sub

End Class
