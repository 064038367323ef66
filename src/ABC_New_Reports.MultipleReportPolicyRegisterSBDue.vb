' Three report builders on this form share one pattern: build a WHERE clause from helper
' fragments, join policy and customer rows for the agency code chosen in GDComboAgencyCode, and
' write each result row to both DataGridView1 and PDFArray. Each builder first clears the grid and
' PDFArray, so a run replaces the previous report, and each ends by showing the number of rows
' added in Totallbl. Every PDFArray row holds the same values in the same order as its grid row,
' plus the AddressFull string at the end. MultipleReport works out the amount due with a late fee,
' PolicyRegister lists policies whose J_DOC falls between the two date pickers, and SBDueReport
' keeps only policies for which SBlistNew gives a non-empty second entry.
Imports Perfect_Agent_Plus.Common
Imports System.Data
Imports System.Data.OleDb
Imports Perfect_Agent_Plus.PerFectNew
Partial Public Class ABC_New_Reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps policies with a real FUP, a Mode other than 'Single', and non-zero Term and PPT, where
    ''' J_FUP, Current and P_NDOM all fall before J_NDOM and Current minus J_FUP is at most 1800.
    ''' </summary>
    Sub MultipleReport()
        Dim SerialNo, therecords, ts As Integer
        Dim agencty_code, commandstr As String
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        ts = 0
        therecords = 0
        Me.DataGridView1.Rows.Clear()
        PDFArray.Clear()
        SerialNo = 0
        agencty_code = "" : commandstr = ""
        ' Each fragment added after AddMode ends in "And ", so the fixed
        ' "NewPolicyMaster.AgencyCode=?" placed after agencty_code closes the chain of conditions.
        agencty_code = agencty_code & AddMode()

        agencty_code = agencty_code & "NOT FUP='00/00/0000' And "
        agencty_code = agencty_code & "NOT FUP='' And "
        agencty_code = agencty_code & "NOT Mode='Single' And "

        agencty_code = agencty_code & "NOT Term=0 And "
        agencty_code = agencty_code & "NOT PPT=0 And "


        ' J_FUP, J_NDOM, Current and P_NDOM are joined in as SQL expression text, not as values,
        ' so the database does the comparison for each row.
        agencty_code = agencty_code & "(" & J_FUP & " < " & J_NDOM & ") AND "
        agencty_code = agencty_code & "(" & Current & " < " & J_NDOM & ") AND "
        agencty_code = agencty_code & "(" & Current & " < " & P_NDOM & ") AND "
        agencty_code = agencty_code & "((" & Current & "-" & J_FUP & ") <= " & 1800 & ") AND "

        ' OrderBy's text goes after the last WHERE condition, so it must be valid SQL in that
        ' position.
        commandstr = commandstr & OrderBy()

        Dim scmd As String
        ' Both tables are selected with *, so a column found in both is read with a qualified
        ' name, as CusName is through "NewPolicyMaster.CusName".
        scmd = ("Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " + _
                     agencty_code + " NewPolicyMaster.AgencyCode=? " + commandstr + "")

        cn = New OleDbConnection(u.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand(scmd, cn)
        ' OleDb binds parameters by position, and this is the only ? in the query, so the combo
        ' box text fills the agency condition.
        cmd.Parameters.AddWithValue("AgencyCode", GDComboAgencyCode.Text)
        dr = cmd.ExecuteReader
        Dim pp, mony, lateff, TotalDue As String
        Dim AddressFull As String
        Dim JOB_FeeCharged As Integer
        Dim CusName, CusAdd1, CusAdd2, CusAdd3, CusPIN, CusMob, CusDOB, CusDOMarr, PolicyNo As String
        Dim A2, A3, A4, A6, A7, A8, A9, A10, A11, A12, A13 As String
        Dim cur As Date
        ' The Finally closes the reader and the connection even if a CInt below throws on premium,
        ' mony or lateff text that is not numeric.
        Try
        While dr.Read = True
            SerialNo = SerialNo + 1
            PolicyNo = NV(dr!PolicyNumber)
            CusName = NV(dr("NewPolicyMaster.CusName"))



            A2 = NV(dr!DOC)
            A3 = NV(dr!DOM)
            A4 = NV(dr!FUP)
            A6 = NV(dr!PlanCode)
            A7 = NV(dr!SumAssured)
            A13 = NV(dr!Term)
            A12 = NV(dr!PPT)
            A9 = NV(dr!Mode)
            A10 = NV(dr!Premium)
            A8 = NV(dr!AgencyCode)
            A11 = NV(dr!StatusCode)
            CusAdd1 = NV(dr!CusAdd1)
            CusAdd2 = NV(dr!CusAdd2)
            CusAdd3 = NV(dr!CusAdd3)
            CusPIN = NV(dr!CusPIN)
            CusMob = NV(dr!CusMob)
            CusDOB = NV(dr!CusDOB)
            CusDOMarr = NV(dr!CusDOMarr)

            ' CusAdd1 is always included, while empty later parts are skipped: "12 Main", "",
            ' "Town", PIN "400001" gives "Address : 12 Main,Town PIN-400001".
            AddressFull = "Address : " & CusAdd1

            If CusAdd2 <> "" Then
                AddressFull = AddressFull & "," & CusAdd2
            End If

            If CusAdd3 <> "" Then
                AddressFull = AddressFull & "," & CusAdd3
            End If

            If CusPIN <> "" Then
                AddressFull = AddressFull & " PIN-" & CusPIN
            End If

            ' These four values are cleared for every row before NEWLATEFEE receives them.
            pp = "" : mony = "" : lateff = "" : TotalDue = ""
            cur = Today

            NEWLATEFEE(A6, "9.5", A9, cur, A4, A10, pp, mony, lateff, TotalDue)
            ts = ts + CInt(A10)
            JOB_FeeCharged = m.Commissions(Val(A6), Val(A13), Val(A12), A2, A4, Val(A10))
            therecords = therecords + JOB_FeeCharged
            ' The due amount is the premium times mony plus lateff, so Premium 1000, mony "3" and
            ' lateff "45" give 3045, which PremiumWithTax then adjusts.
            TotalDue = CInt(A10) * CInt(mony) + CInt(lateff)
            TotalDue = PremiumWithTax(TotalDue, A6, A2, A4)
            ' The grid row ends at A8, and the PDF row adds AddressFull after it, so both lists
            ' must keep the same column order.
            PDFArray.Add({SerialNo, PolicyNo, CusName, A7, A6 + " " + A13 + " " + A12, A2, A4, A9, A10, mony, lateff, TotalDue, pp, CusMob, A8, AddressFull})
            Me.DataGridView1.Rows.Add(SerialNo, PolicyNo, CusName, A7, A6 + " " + A13 + " " + A12, A2, A4, A9, A10, mony, lateff, TotalDue, pp, CusMob, A8)
        End While
        Finally
            dr.Close()
            cn.Close()
        End Try

        ' SerialNo goes up once for each row read, so it equals the number of rows shown.
        Me.Totallbl.Text = "Total : " + CStr(SerialNo)
    End Sub

    ''' <summary>
    ''' Lists every policy whose J_DOC falls between the two pickers, both ends included, after DTD
    ''' converts the picker text into the form the query compares.
    ''' </summary>
    Sub PolicyRegister()
        Me.DataGridView1.Rows.Clear()
        PDFArray.Clear()
        Dim SerialNo As Integer
        SerialNo = 0
        Dim agencty_code, commandstr As String
        agencty_code = "" : commandstr = ""
        agencty_code = agencty_code & AddMode()

        agencty_code = agencty_code & "(" & J_DOC & " >= " & DTD(DateTimePicker1.Text) & ") And "
        agencty_code = agencty_code & "(" & J_DOC & " <= " & DTD(DateTimePicker2.Text) & ") And "
        commandstr = commandstr & OrderBy()
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader

        Dim scmd As String
        scmd = ("Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " + _
                     agencty_code + " NewPolicyMaster.AgencyCode=? " + commandstr + "")

        cn = New OleDbConnection(u.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand(scmd, cn)
        cmd.Parameters.AddWithValue("AgencyCode", GDComboAgencyCode.Text)
        dr = cmd.ExecuteReader

        Dim AddressFull As String

        Dim CusName, CusAdd1, CusAdd2, CusAdd3, CusPIN, CusMob, CusDOB, CusDOMarr, PolicyNo As String
        Dim A2, A3, A4, A6, A7, A8, A9, A10, A11, A12, A13 As String
        Dim PremiumRider As String
        While dr.Read = True
            SerialNo = SerialNo + 1
            PolicyNo = NV(dr!PolicyNumber)
            CusName = NV(dr("NewPolicyMaster.CusName"))

            A2 = NV(dr!DOC)
            A3 = NV(dr!DOM)
            A4 = NV(dr!FUP)
            A6 = NV(dr!PlanCode)
            A7 = NV(dr!SumAssured)
            A13 = NV(dr!Term)
            A12 = NV(dr!PPT)
            A9 = NV(dr!Mode)
            A10 = NV(dr!Premium)
            A8 = NV(dr!AgencyCode)
            A11 = NV(dr!StatusCode)
            CusAdd1 = NV(dr!CusAdd1)
            CusAdd2 = NV(dr!CusAdd2)
            CusAdd3 = NV(dr!CusAdd3)
            CusPIN = NV(dr!CusPIN)
            CusMob = NV(dr!CusMob)
            CusDOB = NV(dr!CusDOB)
            CusDOMarr = NV(dr!CusDOMarr)

            AddressFull = "Address : " & CusAdd1

            If CusAdd2 <> "" Then
                AddressFull = AddressFull & "," & CusAdd2
            End If

            If CusAdd3 <> "" Then
                AddressFull = AddressFull & "," & CusAdd3
            End If

            If CusPIN <> "" Then
                AddressFull = AddressFull & " PIN-" & CusPIN
            End If
            ' Unlike MultipleReport, the tax step works on the plain premium A10, with no late fee
            ' or instalment count added.
            PremiumRider = PremiumWithTax(A10, A6, A2, A4)
            ' A3 (DOM) is placed right after FUP, so this report's columns differ from
            ' MultipleReport's.
            PDFArray.Add({SerialNo, PolicyNo, CusName, A7, A6 + " " + A13 + " " + A12, A2, A4, A3, A9, A10, PremiumRider, CusMob, A8, AddressFull})
            Me.DataGridView1.Rows.Add(SerialNo, PolicyNo, CusName, A7, A6 + " " + A13 + " " + A12, A2, A4, A3, A9, A10, PremiumRider, CusMob, A8)
        End While
        cn.Close()

        Me.Totallbl.Text = "Total : " + CStr(SerialNo)

    End Sub
    ''' <summary>
    ''' Keeps policies with a non-zero Term where J_FUP and Current both come before J_NDOM. It also
    ''' requires either a Mode whose first letter is 'S' or a Current minus J_FUP of at most 1800,
    ''' so an 'S' mode passes whatever the gap.
    ''' </summary>
    Sub SBDueReport()
        Me.DataGridView1.Rows.Clear()
        PDFArray.Clear()
        Dim SerialNo As Integer
        SerialNo = 0
        Dim agencty_code, commandstr As String
        agencty_code = "" : commandstr = ""
        agencty_code = agencty_code & AddMode()
        agencty_code = agencty_code & "NOT Term=0 And "

        agencty_code = agencty_code & "(" & J_FUP & " < " & J_NDOM & ") AND "
        agencty_code = agencty_code & "(" & Current & " < " & J_NDOM & ") AND "

        agencty_code = agencty_code & " ((mid(Mode,1,1)='S') OR (((" & Current & "-" & J_FUP & ") <= " & 1800 & "))) AND "

        ' The SB_PlanList fragment sits between the earlier "AND " and the agency condition, and
        ' its trailing " and" joins it to that condition.
        agencty_code = agencty_code & " " & SB_PlanList() & " and"
        commandstr = commandstr & OrderBy()
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader

        Dim scmd As String
        scmd = ("Select NewPolicyMaster.*, NewCustomarMaster.* from  NewPolicyMaster INNER JOIN NewCustomarMaster On NewPolicyMaster.CusCode=NewCustomarMaster.CusCode where " + _
                     agencty_code + " NewPolicyMaster.AgencyCode=? " + commandstr + "")

        cn = New OleDbConnection(u.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand(scmd, cn)
        cmd.Parameters.AddWithValue("AgencyCode", GDComboAgencyCode.Text)
        dr = cmd.ExecuteReader
        Dim lists() As String
        Dim AddressFull As String
        Dim CusName, CusAdd1, CusAdd2, CusAdd3, CusPIN, CusMob, CusDOB, CusDOMarr, PolicyNo As String
        Dim A2, A3, A4, A6, A7, A8, A9, A10, A11, A12, A13 As String
        Dim PremiumWithRiderTax As String
        While dr.Read = True
            PolicyNo = NV(dr!PolicyNumber)
            CusName = NV(dr("NewPolicyMaster.CusName"))

            A2 = NV(dr!DOC)
            A3 = NV(dr!DOM)
            A4 = NV(dr!FUP)
            A6 = NV(dr!PlanCode)
            A7 = NV(dr!SumAssured)
            A13 = NV(dr!Term)
            A12 = NV(dr!PPT)
            A9 = NV(dr!Mode)
            A10 = NV(dr!Premium)
            A8 = NV(dr!AgencyCode)
            A11 = NV(dr!StatusCode)
            CusAdd1 = NV(dr!CusAdd1)
            CusAdd2 = NV(dr!CusAdd2)
            CusAdd3 = NV(dr!CusAdd3)
            CusPIN = NV(dr!CusPIN)
            CusMob = NV(dr!CusMob)
            CusDOB = NV(dr!CusDOB)
            CusDOMarr = NV(dr!CusDOMarr)

            AddressFull = "Address : " & CusAdd1

            If CusAdd2 <> "" Then
                AddressFull = AddressFull & "," & CusAdd2
            End If

            If CusAdd3 <> "" Then
                AddressFull = AddressFull & "," & CusAdd3
            End If

            If CusPIN <> "" Then
                AddressFull = AddressFull & " PIN-" & CusPIN
            End If

            ' SBlistNew gets the policy's dates, sum assured, plan, term and PPT, along with the
            ' two pickers' text. Its first two entries fill two report columns, and an empty
            ' second entry drops the policy.
            lists = SBlistNew(A2, A4, A7, A6, A13, A12, DateTimePicker1.Text, DateTimePicker2.Text)

            ' SerialNo is increased only for rows that are shown, so serial numbers stay
            ' consecutive and the total leaves out skipped policies.
            If lists(1) <> "" Then
                SerialNo = SerialNo + 1
                PremiumWithRiderTax = PremiumWithTax(A10, A6, A2, A4)
                PDFArray.Add({SerialNo, PolicyNo, CusName, A7, A6 + " " + A13 + " " + A12, A2, A4, lists(0), lists(1), A9, A10, PremiumWithRiderTax, CusMob, A8, AddressFull})
                Me.DataGridView1.Rows.Add(SerialNo, PolicyNo, CusName, A7, A6 + " " + A13 + " " + A12, A2, A4, lists(0), lists(1), A9, A10, PremiumWithRiderTax, CusMob, A8)
            End If
        End While

        cn.Close()

        Me.Totallbl.Text = "Total : " + CStr(SerialNo)

    End Sub

End Class
