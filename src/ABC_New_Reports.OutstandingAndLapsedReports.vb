' Builds three policy reports (outstanding, lapsed and current-month lapsed) for the agency chosen
' in GDComboAgencyCode. Each one assembles a WHERE clause, runs one OleDb query joining policy
' rows to customer rows, and fills DataGridView1 and PDFArray row by row. The methods differ only
' in the day window applied to the difference between the Current and J_FUP expressions, and in
' whether the PDF copy of the customer name is shortened. AddMode supplies leading filter text and
' OrderBy the trailing sort text. Every run clears the grid and PDFArray first, so they always
' hold the last report, and ends by writing the row count to Totallbl.
Imports System.Data.OleDb
Imports Perfect_Agent_Plus.PerFectNew

Partial Public Class ABC_New_Reports
    Inherits System.Windows.Forms.Form

#Region "Finance Reports"

    ''' <summary>
    ''' Lists rows whose Current minus J_FUP difference lies from 0 up to 179, so its window stops
    ''' just below the 180 where LapsedReport starts.
    ''' </summary>
    Sub OutstandingReport()
        ' The grid and PDFArray are cleared together so their rows stay in step; without this a
        ' rerun would append to the previous report.
        DataGridView1.Rows.Clear()
        PDFArray.Clear()

        Dim Cnt As Integer = 0
        Dim TotalPremium As Integer = 0
        Dim GrandTotalIns As Integer = 0

        Cnt = 0
        Dim AddSql As String = ""
        Dim OrderByStr As String = ""

        ' AddMode's text is placed first and the next fragment begins with NOT, so AddMode must
        ' return either nothing or text ending in its own connector.
        AddSql &= AddMode()

        ' Every fragment ends in "And " and the chain is closed by the AgencyCode test in the
        ' SELECT. These tests drop blank or zero-date FUP values, Single mode and zero Term or PPT
        ' before the date arithmetic below.
        AddSql &= "NOT FUP='00/00/0000' And "
        AddSql &= "NOT FUP='' And "
        AddSql &= "NOT Mode='Single' And "
        AddSql &= "NOT Term=0 And "
        AddSql &= "NOT PPT=0 And "

        ' The Do ... Loop While 1 = 0 body runs exactly once and only groups the date conditions.
        ' The first three require J_FUP and Current to be below the NDOM expressions.
        Do
            AddSql &= "(" & J_FUP & " < " & J_NDOM & ") AND "
            AddSql &= "(" & Current & " < " & J_NDOM & ") AND "
            AddSql &= "(" & Current & " < " & P_NDOM & ") AND "
            ' A difference of 0 to 179 qualifies. For example, 179 is listed here, while 180 moves
            ' to LapsedReport and a negative difference is excluded.
            AddSql &= "((" & Current & "-" & J_FUP & ") >= 0) AND "
            AddSql &= "((" & Current & "-" & J_FUP & ") < 180) AND "
        Loop While 1 = 0

        OrderByStr &= OrderBy()


        ' Only the agency code is a parameter; the other fragments are spliced in as text. OleDb
        ' binds "?" placeholders by position, so the "@AgencyCode" name plays no part in matching.
        Dim strSqlSelect As String = "Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " & AddSql & " NewPolicyMaster.AgencyCode=? " + OrderByStr + ""

        ' A fresh connection is built for each run, so the state test always finds it closed and
        ' opens it.
        Dim ODCD As New OleDbConnection(u.strConnAgent)
        If ODCD.State = ConnectionState.Closed Then ODCD.Open()

        Dim SqlCmd As New OleDb.OleDbCommand(strSqlSelect, ODCD)
        SqlCmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim MSReader As OleDbDataReader = SqlCmd.ExecuteReader()

        While MSReader.Read
            Cnt = Cnt + 1
            Dim PolicyNumberg As String = NV(MSReader.Item("PolicyNumber"))
            ' The name is read by its table-qualified column because the SELECT pulls every column
            ' of both joined tables, and this picks the policy table's copy.
            Dim CusNameg As String = NV(MSReader.Item("NewPolicyMaster.CusName"))
            Dim DOCg As String = NV(MSReader.Item("DOC"))
            Dim DOMg As String = NV(MSReader.Item("DOM"))
            Dim FUPg As String = NV(MSReader.Item("FUP"))
            Dim PlanCodeg As String = NV(MSReader.Item("PlanCode"))
            Dim SumAssuredg As String = NV(MSReader.Item("SumAssured"))
            Dim Termg As String = NV(MSReader.Item("Term"))
            Dim PPTg As String = NV(MSReader.Item("PPT"))
            Dim Modeg As String = NV(MSReader.Item("Mode"))
            Dim Premiumg As String = NV(MSReader.Item("Premium"))
            Dim AgencyCodeg As String = NV(MSReader.Item("AgencyCode"))
            Dim StatusCodeg As String = NV(MSReader.Item("StatusCode"))
            Dim CusAdd1g As String = NV(MSReader.Item("CusAdd1"))
            Dim CusAdd2g As String = NV(MSReader.Item("CusAdd2"))
            Dim CusAdd3g As String = NV(MSReader.Item("CusAdd3"))
            Dim CusPING As String = NV(MSReader.Item("CusPIN"))
            Dim CusMobg As String = NV(MSReader.Item("CusMob"))
            Dim cusDoBg As String = NV(MSReader.Item("CusDOB"))
            Dim cusDoMarrg As String = NV(MSReader.Item("CusDOMarr"))
            ' The address always starts with "Address : " and adds only non-empty parts. For
            ' example, parts "A", "", "C" with PIN "123" give "Address : A,C PIN-123".
            Dim CustAddress = "Address : " & CusAdd1g
            If CusAdd2g <> "" Then CustAddress = CustAddress & "," & CusAdd2g
            If CusAdd3g <> "" Then CustAddress = CustAddress & "," & CusAdd3g
            If CusPING <> "" Then CustAddress = CustAddress & " PIN-" & CusPING

            Dim Pol_PaymentInstrumentg As String = ""
            Dim Pol_PolicyYearg As String = ""
            Dim Pol_ModeFactorg As String = ""
            Dim Pol_FinalPremiumg As String = ""
            Dim GetToday As Date = DateAndTime.Today
            ' The four Pol_ output strings start empty and are passed in for NEWLATEFEE to fill,
            ' using today's date and the row's FUP.
            NEWLATEFEE(PlanCodeg, "9.5", Modeg, GetToday, FUPg, Premiumg, Pol_PaymentInstrumentg, Pol_ModeFactorg, Pol_PolicyYearg, Pol_FinalPremiumg)
            ' CInt needs numeric premium text; an empty or non-numeric value throws and ends the
            ' report part-way through.
            TotalPremium = TotalPremium + CInt(Premiumg)
            Dim Ins As Integer = m.Commissions(Val(PlanCodeg), Val(Termg), Val(PPTg), DOCg, FUPg, Val(Premiumg))
            GrandTotalIns = GrandTotalIns + Ins
            ' This replaces whatever final premium NEWLATEFEE produced. Multiplication comes
            ' first, so premium 1000, mode factor 2 and policy-year value 50 give 1000 * 2 + 50 =
            ' 2050 before tax is applied on the next line.
            Pol_FinalPremiumg = (CInt(Premiumg) * CInt(Pol_ModeFactorg) + CInt(Pol_PolicyYearg))
            Pol_FinalPremiumg = Common.PremiumWithTax(Pol_FinalPremiumg, PlanCodeg, DOCg, FUPg)


            ' The PDF row has sixteen items with the address last, while the grid row below has
            ' fifteen and no address. Here the PDF name is cut to its first 35 characters by Mid.
            PDFArray.Add({Cnt, PolicyNumberg, Mid(CusNameg, 1, 35), SumAssuredg.ToString, PlanCodeg & " " & Termg & " " & PPTg, DOCg, FUPg, Modeg, Premiumg, Pol_ModeFactorg, Pol_PolicyYearg, Pol_FinalPremiumg, Pol_PaymentInstrumentg, CusMobg, AgencyCodeg, CustAddress})
            DataGridView1.Rows.Add(Cnt, PolicyNumberg, CusNameg, SumAssuredg.ToString, PlanCodeg & " " & Termg & " " & PPTg, DOCg, FUPg, Modeg, Premiumg, Pol_ModeFactorg, Pol_PolicyYearg, Pol_FinalPremiumg, Pol_PaymentInstrumentg, CusMobg, AgencyCodeg)
        End While

        ' Closing the connection also ends the reader that is still open on it.
        ODCD.Close()

        ' Cnt numbers the rows from 1, so an empty result leaves the grid cleared and shows "Total
        ' : 0".
        Totallbl.Text = "Total : " & CStr(Cnt)
    End Sub
    ''' <summary>
    ''' Lists rows whose Current minus J_FUP difference is from 180 through 1800. It shares the
    ''' value 180 with CurrMonthLapsedReport.
    ''' </summary>
    Sub LapsedReport()
        ' As in OutstandingReport, the grid and PDFArray are reset together before any rows are
        ' added.
        DataGridView1.Rows.Clear()
        PDFArray.Clear()

        Dim Cnt As Integer = 0
        Dim TotalPremium As Integer = 0
        Dim GrandTotalIns As Integer = 0

        Cnt = 0
        Dim AddSql As String = ""
        Dim OrderByStr As String = ""

        AddSql &= AddMode()

        ' These are the same exclusions as in the outstanding report, so all three reports start
        ' from the same base set of rows.
        AddSql &= "NOT FUP='00/00/0000' And "
        AddSql &= "NOT FUP='' And "
        AddSql &= "NOT Mode='Single' And "
        AddSql &= "NOT Term=0 And "
        AddSql &= "NOT PPT=0 And "

        Do
            AddSql &= "(" & J_FUP & " < " & J_NDOM & ") AND "
            AddSql &= "(" & Current & " < " & J_NDOM & ") AND "
            AddSql &= "(" & Current & " < " & P_NDOM & ") AND "
            ' Both ends are inclusive: 180 and 1800 qualify, while 1801 falls outside all three
            ' reports in this file.
            AddSql &= "((" & Current & "-" & J_FUP & ") >= 180) AND "
            AddSql &= "((" & Current & "-" & J_FUP & ") <= 1800) AND "
        Loop While 1 = 0

        OrderByStr &= OrderBy()


        Dim strSqlSelect As String = "Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " & AddSql & " NewPolicyMaster.AgencyCode=? " + OrderByStr + ""

        Dim ODCD As New OleDbConnection(u.strConnAgent)
        If ODCD.State = ConnectionState.Closed Then ODCD.Open()

        Dim SqlCmd As New OleDb.OleDbCommand(strSqlSelect, ODCD)
        SqlCmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        ' Each row is read once, in the order given by OrderBy, and Cnt follows that order.
        Dim MSReader As OleDbDataReader = SqlCmd.ExecuteReader()

        While MSReader.Read
            Cnt = Cnt + 1
            Dim PolicyNumberg As String = NV(MSReader.Item("PolicyNumber"))
            Dim CusNameg As String = NV(MSReader.Item("NewPolicyMaster.CusName"))
            Dim DOCg As String = NV(MSReader.Item("DOC"))
            Dim DOMg As String = NV(MSReader.Item("DOM"))
            Dim FUPg As String = NV(MSReader.Item("FUP"))
            Dim PlanCodeg As String = NV(MSReader.Item("PlanCode"))
            Dim SumAssuredg As String = NV(MSReader.Item("SumAssured"))
            Dim Termg As String = NV(MSReader.Item("Term"))
            Dim PPTg As String = NV(MSReader.Item("PPT"))
            Dim Modeg As String = NV(MSReader.Item("Mode"))
            Dim Premiumg As String = NV(MSReader.Item("Premium"))
            Dim AgencyCodeg As String = NV(MSReader.Item("AgencyCode"))
            Dim StatusCodeg As String = NV(MSReader.Item("StatusCode"))
            Dim CusAdd1g As String = NV(MSReader.Item("CusAdd1"))
            Dim CusAdd2g As String = NV(MSReader.Item("CusAdd2"))
            Dim CusAdd3g As String = NV(MSReader.Item("CusAdd3"))
            Dim CusPING As String = NV(MSReader.Item("CusPIN"))
            Dim CusMobg As String = NV(MSReader.Item("CusMob"))
            Dim cusDoBg As String = NV(MSReader.Item("CusDOB"))
            Dim cusDoMarrg As String = NV(MSReader.Item("CusDOMarr"))
            Dim CustAddress = "Address : " & CusAdd1g
            If CusAdd2g <> "" Then CustAddress = CustAddress & "," & CusAdd2g
            If CusAdd3g <> "" Then CustAddress = CustAddress & "," & CusAdd3g
            If CusPING <> "" Then CustAddress = CustAddress & " PIN-" & CusPING

            Dim Pol_PaymentInstrumentg As String = ""
            Dim Pol_PolicyYearg As String = ""
            Dim Pol_ModeFactorg As String = ""
            Dim Pol_FinalPremiumg As String = ""
            Dim GetToday As Date = DateAndTime.Today
            ' The same fee lookup runs with today's date, so the figures depend on the day the
            ' report is run.
            NEWLATEFEE(PlanCodeg, "9.5", Modeg, GetToday, FUPg, Premiumg, Pol_PaymentInstrumentg, Pol_ModeFactorg, Pol_PolicyYearg, Pol_FinalPremiumg)
            TotalPremium = TotalPremium + CInt(Premiumg)
            Dim Ins As Integer = m.Commissions(Val(PlanCodeg), Val(Termg), Val(PPTg), DOCg, FUPg, Val(Premiumg))
            GrandTotalIns = GrandTotalIns + Ins
            ' CInt needs the mode-factor and policy-year strings to hold numeric text by the time
            ' this line runs.
            Pol_FinalPremiumg = (CInt(Premiumg) * CInt(Pol_ModeFactorg) + CInt(Pol_PolicyYearg))
            Pol_FinalPremiumg = Common.PremiumWithTax(Pol_FinalPremiumg, PlanCodeg, DOCg, FUPg)


            ' Unlike OutstandingReport, the PDF row here keeps the full customer name.
            PDFArray.Add({Cnt, PolicyNumberg, CusNameg, SumAssuredg.ToString, PlanCodeg & " " & Termg & " " & PPTg, DOCg, FUPg, Modeg, Premiumg, Pol_ModeFactorg, Pol_PolicyYearg, Pol_FinalPremiumg, Pol_PaymentInstrumentg, CusMobg, AgencyCodeg, CustAddress})
            DataGridView1.Rows.Add(Cnt, PolicyNumberg, CusNameg, SumAssuredg.ToString, PlanCodeg & " " & Termg & " " & PPTg, DOCg, FUPg, Modeg, Premiumg, Pol_ModeFactorg, Pol_PolicyYearg, Pol_FinalPremiumg, Pol_PaymentInstrumentg, CusMobg, AgencyCodeg)
        End While

        ' Closing the connection also releases the open reader.
        ODCD.Close()

        ' The total is the number of rows read, not a premium sum.
        Totallbl.Text = "Total : " & CStr(Cnt)
    End Sub

    ''' <summary>
    ''' Lists rows whose Current minus J_FUP difference is from 151 through 180. The values 151 to
    ''' 179 also appear in OutstandingReport, and 180 also appears in LapsedReport.
    ''' </summary>
    Sub CurrMonthLapsedReport()
        ' Clearing here means switching between the three reports replaces the rows rather than
        ' mixing them.
        DataGridView1.Rows.Clear()
        PDFArray.Clear()

        Dim Cnt As Integer = 0
        Dim TotalPremium As Integer = 0
        Dim GrandTotalIns As Integer = 0

        Cnt = 0
        Dim AddSql As String = ""
        Dim OrderByStr As String = ""

        AddSql &= AddMode()

        AddSql &= "NOT FUP='00/00/0000' And "
        AddSql &= "NOT FUP='' And "
        AddSql &= "NOT Mode='Single' And "
        AddSql &= "NOT Term=0 And "
        AddSql &= "NOT PPT=0 And "

        Do
            AddSql &= "(" & J_FUP & " < " & J_NDOM & ") AND "
            AddSql &= "(" & Current & " < " & J_NDOM & ") AND "
            AddSql &= "(" & Current & " < " & P_NDOM & ") AND "
            ' BETWEEN includes both ends, so 151 and 180 qualify and 150 does not. This single
            ' condition replaces the pair of bounds used by the other two reports.
            AddSql &= "((" & Current & "-" & J_FUP & ") BETWEEN 151 AND 180) AND "
        Loop While 1 = 0

        OrderByStr &= OrderBy()

        Dim strSqlSelect As String = "Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " & AddSql & " NewPolicyMaster.AgencyCode=? " + OrderByStr + ""

        Dim ODCD As New OleDbConnection(u.strConnAgent)
        If ODCD.State = ConnectionState.Closed Then ODCD.Open()

        Dim SqlCmd As New OleDb.OleDbCommand(strSqlSelect, ODCD)
        SqlCmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        ' As in the other reports, only the agency code comes in as a parameter.
        Dim MSReader As OleDbDataReader = SqlCmd.ExecuteReader()

        While MSReader.Read
            Cnt = Cnt + 1
            Dim PolicyNumberg As String = NV(MSReader.Item("PolicyNumber"))
            Dim CusNameg As String = NV(MSReader.Item("NewPolicyMaster.CusName"))
            Dim DOCg As String = NV(MSReader.Item("DOC"))
            Dim DOMg As String = NV(MSReader.Item("DOM"))
            Dim FUPg As String = NV(MSReader.Item("FUP"))
            Dim PlanCodeg As String = NV(MSReader.Item("PlanCode"))
            Dim SumAssuredg As String = NV(MSReader.Item("SumAssured"))
            Dim Termg As String = NV(MSReader.Item("Term"))
            Dim PPTg As String = NV(MSReader.Item("PPT"))
            Dim Modeg As String = NV(MSReader.Item("Mode"))
            Dim Premiumg As String = NV(MSReader.Item("Premium"))
            Dim AgencyCodeg As String = NV(MSReader.Item("AgencyCode"))
            Dim StatusCodeg As String = NV(MSReader.Item("StatusCode"))
            Dim CusAdd1g As String = NV(MSReader.Item("CusAdd1"))
            Dim CusAdd2g As String = NV(MSReader.Item("CusAdd2"))
            Dim CusAdd3g As String = NV(MSReader.Item("CusAdd3"))
            Dim CusPING As String = NV(MSReader.Item("CusPIN"))
            Dim CusMobg As String = NV(MSReader.Item("CusMob"))
            Dim cusDoBg As String = NV(MSReader.Item("CusDOB"))
            Dim cusDoMarrg As String = NV(MSReader.Item("CusDOMarr"))
            Dim CustAddress = "Address : " & CusAdd1g
            If CusAdd2g <> "" Then CustAddress = CustAddress & "," & CusAdd2g
            If CusAdd3g <> "" Then CustAddress = CustAddress & "," & CusAdd3g
            If CusPING <> "" Then CustAddress = CustAddress & " PIN-" & CusPING

            Dim Pol_PaymentInstrumentg As String = ""
            Dim Pol_PolicyYearg As String = ""
            Dim Pol_ModeFactorg As String = ""
            Dim Pol_FinalPremiumg As String = ""
            Dim GetToday As Date = DateAndTime.Today
            ' The fee call and the premium recalculation below match the other two reports
            ' exactly.
            NEWLATEFEE(PlanCodeg, "9.5", Modeg, GetToday, FUPg, Premiumg, Pol_PaymentInstrumentg, Pol_ModeFactorg, Pol_PolicyYearg, Pol_FinalPremiumg)
            TotalPremium = TotalPremium + CInt(Premiumg)
            Dim Ins As Integer = m.Commissions(Val(PlanCodeg), Val(Termg), Val(PPTg), DOCg, FUPg, Val(Premiumg))
            GrandTotalIns = GrandTotalIns + Ins
            ' Here too the NEWLATEFEE final premium is overwritten by premium times mode factor
            ' plus policy-year value, and the result is then passed to PremiumWithTax.
            Pol_FinalPremiumg = (CInt(Premiumg) * CInt(Pol_ModeFactorg) + CInt(Pol_PolicyYearg))
            Pol_FinalPremiumg = Common.PremiumWithTax(Pol_FinalPremiumg, PlanCodeg, DOCg, FUPg)


            ' PDF rows carry the full name and the address and grid rows do not, so the PDF output
            ' has one more column than the grid.
            PDFArray.Add({Cnt, PolicyNumberg, CusNameg, SumAssuredg.ToString, PlanCodeg & " " & Termg & " " & PPTg, DOCg, FUPg, Modeg, Premiumg, Pol_ModeFactorg, Pol_PolicyYearg, Pol_FinalPremiumg, Pol_PaymentInstrumentg, CusMobg, AgencyCodeg, CustAddress})
            DataGridView1.Rows.Add(Cnt, PolicyNumberg, CusNameg, SumAssuredg.ToString, PlanCodeg & " " & Termg & " " & PPTg, DOCg, FUPg, Modeg, Premiumg, Pol_ModeFactorg, Pol_PolicyYearg, Pol_FinalPremiumg, Pol_PaymentInstrumentg, CusMobg, AgencyCodeg)
        End While

        ' The connection is closed only after the last row has been read.
        ODCD.Close()

        ' The label shows the same count as the number of grid rows and PDFArray entries added.
        Totallbl.Text = "Total : " & CStr(Cnt)
    End Sub
#End Region

End Class
