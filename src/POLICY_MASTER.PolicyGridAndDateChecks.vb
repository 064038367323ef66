' Loads, lists and checks insurance policy records for this form through OleDb queries on the
' agent database named by strConnAgent. Clicking a row in DGV_Pol reads the full PolicyMaster row
' into the edit fields and looks up its status text. FILLCOMBO fills the plan, branch and status
' lists. The grid is filled either from all of PolicyMaster (FillpolicyGrid) or from
' PolicyMasterCopy, which holds one customer's policies. For the copy path, EmptyPolicyMasterCopy,
' then PutPolicyMastersInCopy, then PutPolicyDataInGrid must run in that order, because the insert
' appends and would otherwise keep rows from earlier customers.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports Perfect_Agent_Plus.Common_Procedures
Imports System.Net.Mail
Partial Public Class POLICY_MASTER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the saved policy's key fields (sum assured, number, customer name, DOC and DOB parts,
    ''' term) into u and sets u.FromPolicyMaster. When the policy number has no saved row, it asks
    ''' the user to save first and returns before the flag is set.
    ''' </summary>
    Private Sub btnUpdateRiders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateRiders.Click
        Dim strsql As String = "select * from PolicyMaster where PMpolicyNumber=?"
        Dim cn As New Data.OleDb.OleDbConnection(strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmdCustom As New Data.OleDb.OleDbCommand(strsql, cn)
        cmdCustom.Parameters.AddWithValue("@PolicyNumber", Me.txtPolicyNumber.Text)
        Dim dtrCustomer As Data.OleDb.OleDbDataReader
        dtrCustomer = cmdCustom.ExecuteReader
        ' Read moves to the single expected row; HasRows then tells whether the policy number
        ' exists at all.
        dtrCustomer.Read()
        If dtrCustomer.HasRows = False Then
            Call MsgBox("First Save the Policy Master", MsgBoxStyle.Information, strCompany)
            dtrCustomer.Close()
            cn.Close()
            cn.Dispose()
            Exit Sub
        Else

            u.SAinPM = dtrCustomer("PMSumAssured")

            u.CustomerPolicyNumber = dtrCustomer("PMpolicyNumber")


            u.CustomerName = dtrCustomer("PMcustomername")


            u.DOCddinPM = dtrCustomer("PMdocDD")
            u.DOCMMinPM = dtrCustomer("PMdocMM")
            u.DOCYYYYinPM = dtrCustomer("PMdocYYYY")
            u.DOBddinPM = dtrCustomer("PMdobdd")
            u.DOBMMinPM = dtrCustomer("PMdobmm")
            u.DOBYYYYinPM = dtrCustomer("PMdobYYYY")
            ' Sum assured and customer name were already copied above; these lines set the same
            ' values again from the same row.
            u.SAinPM = dtrCustomer("PMsumassured")
            u.CustomerName = dtrCustomer("PMcustomername")
            u.PolTerm = dtrCustomer("PMpolicyterm")


            cn.Close()
            cn.Dispose()
            cn = Nothing

        End If
        u.FromPolicyMaster = True
    End Sub
    ''' <summary>
    ''' Shows panelFM and fills the address, street and city boxes from CustomerMaster for the code
    ''' typed in txtPMCustomerCode.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        panelFM.Visible = True
        Dim l As Integer
        l = txtPMCustomerCode.Text.Length
        Dim dr As OleDbDataReader
        Dim conncust As New OleDb.OleDbConnection(strConnAgent)
        conncust.Open()
        Dim cmd As OleDbCommand
        ' Val turns the typed code into a number before it is joined into the SQL, so a
        ' non-numeric code becomes 0. The boxes keep their old text when no customer row matches.
        cmd = New OleDbCommand("SELECT CustomerAdd01,CustomerStreetCol,CustomerCity FROM CustomerMaster WHERE CustomerCode=" & Val(txtPMCustomerCode.Text), conncust)
        dr = cmd.ExecuteReader()
        If (dr.Read()) Then

            txtadress.Text = dr("CustomerAdd01")
            txtstreet.Text = dr("CustomerStreetCol")
            txtcity.Text = dr("CustomerCity")
        End If
        conncust.Close()
        conncust.Dispose()
        conncust = Nothing

    End Sub

    ''' <summary>
    ''' Takes the customer code, name and date of birth from the clicked customer row and hides
    ''' Panel2. Any exception, such as a row with an empty cell, is caught, so the fields may be
    ''' only partly filled and Panel2 stays visible.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim errorbit2 As Boolean = False
        Try


            Me.txtPMCustomerName.Text = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value.ToString
            Me.txtPMCustomerCode.Text = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value.ToString
            ' Column 3 is read as fixed-width dd/mm/yyyy text: characters 1-2 give the day, 4-5
            ' the month and 7-10 the year. For example, "07/11/1985" gives 07, 11 and 1985.
            Me.txtDOBdd.Text = (Mid(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value, 1, 2).ToString)
            Me.txtDOBmm.Text = (Mid(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value, 4, 2).ToString)
            Me.txtDOByyyy.Text = Mid(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value, 7, 4).ToString

            Panel2.Visible = False
        Catch ex As Exception
            errorbit2 = True
        End Try
        errorbit2 = False
    End Sub

    ''' <summary>
    ''' Loads every field of the policy in the clicked row of DGV_Pol, using its column 0 as the
    ''' policy number. It then shows Button1 and passes the policy number to soldavik.
    ''' </summary>
    Private Sub DGV_Pol_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Pol.CellClick
        Dim rowno As Integer = 0
        Dim polnum As String = ""
        rowno = DGV_Pol.CurrentRow.Index
        polnum = DGV_Pol.Item(0, rowno).Value

        Dim cn As New Data.OleDb.OleDbConnection(strConnAgent)
        cn.Open()
        Dim cmdCustom As New Data.OleDb.OleDbCommand("SELECT * from policymaster where PMPolicyNumber=?", cn)
        cmdCustom.Parameters.AddWithValue("@PolicyNumber", polnum)
        Dim dtrCustomer As Data.OleDb.OleDbDataReader
        dtrCustomer = cmdCustom.ExecuteReader
        If dtrCustomer.Read() = True Then
            Me.txtPMCustomerCode.Text = (dtrCustomer("PMcustomercode"))
            Me.txtPMCustomerName.Text = dtrCustomer("PMcustomername")
            Me.txtPolicyNumber.Text = (dtrCustomer("PMpolicynumber"))
            Me.txtDOCdd.Text = dtrCustomer("PMdocdd").ToString
            Me.txtDOCmm.Text = dtrCustomer("PMdocMM").ToString
            Me.txtDOCyyyy.Text = dtrCustomer("PMdocYYYY").ToString
            Me.txtDOBdd.Text = dtrCustomer("PMdobdd").ToString
            Me.txtDOBmm.Text = dtrCustomer("PMdobmm").ToString
            Me.txtDOByyyy.Text = dtrCustomer("PMdobYYYY").ToString
            ' Day and month values are stored as numbers, so single digits come back as "5" and
            ' are padded to "05". This keeps them in the same two-digit form as the other date
            ' boxes.
            If txtDOCdd.Text.Length < 2 Then
                txtDOCdd.Text = "0" & txtDOCdd.Text
            End If
            If txtDOCmm.Text.Length < 2 Then
                txtDOCmm.Text = "0" & txtDOCmm.Text
            End If
            If txtDOBdd.Text.Length < 2 Then
                txtDOBdd.Text = "0" & txtDOBdd.Text
            End If
            If txtDOBmm.Text.Length < 2 Then
                txtDOBmm.Text = "0" & txtDOBmm.Text
            End If
            Me.ComboCompany.Text = dtrCustomer("PMCompanyName").ToString
            Me.txtPlanName.Text = dtrCustomer("PMplanname").ToString
            Me.txtPlanCode.Text = dtrCustomer("PMplancode").ToString
            Me.txtSA.Text = dtrCustomer("PMsumassured").ToString
            Me.txtPolTerm.Text = dtrCustomer("PMpolicyterm").ToString
            Me.txtPrmTerm.Text = dtrCustomer("PMpremiumterm").ToString
            Me.txtDefPeriod.Text = dtrCustomer("PMdefermentperiod").ToString
            Me.ComboMode.Text = dtrCustomer("PMmode").ToString
            Me.txtTotalModalPremium.Text = dtrCustomer("PMtotalmodalpremium").ToString
            Me.txtNominee.Text = dtrCustomer("PMnominee").ToString
            Me.txtNomineeRelationship.Text = dtrCustomer("PMnomineerelationship").ToString
            Me.txtFUPMM.Text = dtrCustomer("PMFUPMM").ToString
            ' Only the first two characters of the stored status are used as the code to look up.
            ' The "" & prefix keeps the result a string.
            Dim Status_Code As String = "" & Mid(dtrCustomer("PMStatusCode").ToString, 1, 2)
            If txtFUPMM.Text.Length < 2 Then
                txtFUPMM.Text = "0" & txtFUPMM.Text
            End If
            If txtFUPMM.Text = "0" Then
                txtFUPMM.Text = "00"
            End If
            ' A follow-up year stored as 0 is shown as "0000".
            Me.txtFUPyyyy.Text = dtrCustomer("PMfupYYYY").ToString
            If txtFUPyyyy.Text = "0" Then
                txtFUPyyyy.Text = "0000"
            End If
            Me.ComboAgencyCode.Text = dtrCustomer("PMAgencyCode").ToString
            Me.ComboBRANCHCODE.Text = dtrCustomer("PMBranchCode").ToString
            ' Clears the status combo and then fills it as "code-type", the same format FILLCOMBO
            ' uses for its items. Any lookup failure is swallowed and leaves the combo empty.
            Try
                Me.ComboStatusCode.Text = ""
                If Status_Code <> "" Then
                    Dim conn_Statuscode As New Data.OleDb.OleDbConnection(strConnAgent)
                    conn_Statuscode.Open()

                    Dim strsql_status As String
                    Dim cmd3 As OleDbCommand
                    Dim dr3 As OleDbDataReader
                    ' The status code is joined into the SQL as a bare value, so it is compared as
                    ' a number by the database.
                    strsql_status = "SELECT * FROM StatusCodes where StatusCode=" & Status_Code
                    cmd3 = New OleDbCommand(strsql_status, conn_Statuscode)
                    dr3 = cmd3.ExecuteReader()
                    If (dr3.Read()) Then
                        Me.ComboStatusCode.Text = dr3("StatusCode").ToString & "-" & dr3("StatusType").ToString
                        Statustypetxt.Text = dr3("StatusType").ToString
                    End If
                    dr3.Close()
                    conn_Statuscode.Close()
                End If
            Catch ex As Exception

            End Try

            Me.txtAppointeeName.Text = dtrCustomer("PMappointee").ToString
            Me.txtMinorsName.Text = dtrCustomer("PMminorLAname").ToString
            Me.COMBODOCODE.Text = dtrCustomer("PMDevOfficercode").ToString
            Me.txtVDdd.Text = dtrCustomer("PMvdDD").ToString
            Me.txtVDmm.Text = dtrCustomer("PMvdMM").ToString()
            Me.txtVDyyyy.Text = dtrCustomer("PMvdyyyy").ToString
            ' The VD day and month get the same two-digit padding as the other dates.
            If txtVDdd.Text.Length < 2 Then txtVDdd.Text = "0" & txtVDdd.Text
            If txtVDmm.Text.Length < 2 Then txtVDmm.Text = "0" & txtVDmm.Text
            Me.ComboAgeProof.Text = dtrCustomer("PMageProof").ToString
            dtrCustomer.Close()
        End If
        cn.Close()
        cn.Dispose()
        cn = Nothing
        Me.Button1.Visible = True
        soldavik(txtPolicyNumber.Text)
    End Sub
    ''' <summary>
    ''' Computes the gap from date of birth to date of commencement as days, months and years into
    ''' diffdd, diffmm and diffyyyy, treating every month as 30 days. The parameters are ByVal
    ''' Objects, so the caller's values are not changed and the arithmetic is late-bound.
    ''' </summary>
    Private Sub CalAge(ByVal docDD As Object, ByVal docMM As Object, ByVal docYYYY As Object, ByVal dobdd As Object, ByVal dobmm As Object, ByVal dobYYYY As Object)

        ' Borrows a month when the DOC day is before the DOB day. For example, DOC 10/3/50 against
        ' DOB 15/5/20 becomes day 40 and month 2, giving diffdd 25.
        If docDD < dobdd Then
            docDD = docDD + 30
            docMM = docMM - 1
            ' Borrowing from January leaves month 0, so it wraps to December of the previous year.
            If docMM = 0 Then
                docMM = 12
                docYYYY = docYYYY - 1
            End If
        End If
        diffdd = docDD - dobdd
        ' Borrows a year when the month is still short. Continuing the example, month 2 becomes 14
        ' and year 49, giving diffmm 9 and diffyyyy 29.
        If docMM < dobmm Then
            docMM = docMM + 12
            docYYYY = docYYYY - 1
        End If
        diffmm = docMM - dobmm
        diffyyyy = docYYYY - dobYYYY
    End Sub
    ''' <summary>
    ''' Checks DOB as dd?mm?yyyy by character position and reports the first failing part in a
    ''' message box. validBit is only ever set True here, so the caller must set it False beforehand
    ''' for a failure to be visible.
    ''' </summary>
    Private Sub CheckDOB()
        If IsNumeric(Mid(DOB, 1, 2)) = False Then
            Call MsgBox("Incorrect Date :" & DOB, MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        If IsNumeric(Mid(DOB, 4, 2)) = False Then
            Call MsgBox("Incorrect Date" & DOB, MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        If IsNumeric(Mid(DOB, 7, 4)) = False Then
            Call MsgBox("Incorrect Date: " & DOB, MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        ' Day must be 1 to 31.
        If Not (Val(Mid(DOB, 1, 2)) > 0 And Val(Mid(DOB, 1, 2)) < 32) Then
            Call MsgBox("Incorrect Date", MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        If Not (Val(Mid(DOB, 4, 2)) > 0 And Val(Mid(DOB, 4, 2)) < 13) Then
            Call MsgBox("Incorrect date", MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        ' Accepts only birth years strictly between 99 and 18 years before the current year. If
        ' the current year is Y, this allows Y-98 through Y-19.
        If Not (IsNumeric(Mid(DOB, 7, 4)) And (Val(Mid(DOB, 7, 4)) < Today.Year - 18) And (Val(Mid(DOB, 7, 4)) > Today.Year - 99)) Then
            Call MsgBox("Incorrect date", MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        validBit = True
    End Sub
    ''' <summary>
    ''' Runs the same position and day/month checks as CheckDOB but has no year range. It also sets
    ''' only validBit = True on success.
    ''' </summary>
    Private Sub CheckDOB_H()

        If IsNumeric(Mid(DOB, 1, 2)) = False Then
            Call MsgBox("Incorrect Date :" & DOB, MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        If IsNumeric(Mid(DOB, 4, 2)) = False Then
            Call MsgBox("Incorrect Date" & DOB, MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        If IsNumeric(Mid(DOB, 7, 4)) = False Then
            Call MsgBox("Incorrect Date: " & DOB, MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        If Not (Val(Mid(DOB, 1, 2)) > 0 And Val(Mid(DOB, 1, 2)) < 32) Then
            Call MsgBox("Incorrect Date", MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If
        If Not (Val(Mid(DOB, 4, 2)) > 0 And Val(Mid(DOB, 4, 2)) < 13) Then
            Call MsgBox("Incorrect date", MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If

        validBit = True
    End Sub
    ''' <summary>
    ''' Blanks the policy entry fields, but the premium term is set to "0" instead of empty. The VD
    ''' date, company, agency, branch, development officer and appointee-related combos other than
    ''' those listed keep their values.
    ''' </summary>
    Private Sub clear()

        Me.txtPMCustomerName.Text = ""

        Me.txtPolTerm.Text = ""
        Me.txtPrmTerm.Text = "0"
        Me.txtDefPeriod.Text = ""
        Me.txtPolicyNumber.Text = ""
        Me.txtTotalModalPremium.Text = ""
        Me.txtAppointeeName.Text = ""
        Me.txtMinorsName.Text = ""
        Me.txtNominee.Text = ""
        Me.ComboMode.Text = ""
        Me.txtNomineeRelationship.Text = ""
        Me.txtPlanCode.Text = ""
        Me.txtPlanName.Text = ""
        Me.ComboAgeProof.Text = ""
        Me.txtDOBdd.Text = ""
        Me.txtDOBmm.Text = ""
        Me.txtDOByyyy.Text = ""
        Me.txtSA.Text = ""
        Me.txtFUPMM.Text = ""
        Me.txtFUPyyyy.Text = ""
        Me.txtDOCdd.Text = ""
        Me.txtDOCmm.Text = ""
        Me.txtDOCyyyy.Text = ""
        Me.txtPMCustomerCode.Text = ""
        Me.ComboStatusCode.Text = ""

    End Sub
    Public Sub editDD(ByVal DD As Integer)

        errorbit = False
        ' Day range here is 1 to 31, the same as CheckDOB. errorbit is reset on every call, so
        ' it only reflects the last value checked.
        If Not (DD > 0 And DD < 32) Then
            errorbit = True
        End If
    End Sub
    ''' <summary>
    ''' Checks the month is from 1 to 12. As in editDD, errorbit is reset on every call, so it holds
    ''' only the result of the last value checked.
    ''' </summary>
    Public Sub editMM(ByVal MM As Integer)

        errorbit = False
        If Not (MM > 0 And MM < 13) Then
            errorbit = True
        End If
    End Sub
    ''' <summary>
    ''' Deletes every row of PolicyMasterCopy so the next PutPolicyMastersInCopy starts from an
    ''' empty table.
    ''' </summary>
    Private Sub EmptyPolicyMasterCopy()

        Dim cmd As Data.OleDb.OleDbCommand
        Dim strSql As String
        strSql = "delete from policymastercopy"
        Dim cn As New Data.OleDb.OleDbConnection(strConnAgent)
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        cmd = New Data.OleDb.OleDbCommand(strSql, cn)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Refills the plan code, branch code and status lists, each from its own connection. Each list
    ''' is cleared first, so repeated calls do not duplicate items.
    ''' </summary>
    Private Sub FILLCOMBO()
        Me.txtPlanCode.Items.Clear()

        Dim cn As New Data.OleDb.OleDbConnection(strConnAgent)
        cn.Open()
        Dim cmdCustom As New Data.OleDb.OleDbCommand("SELECT PlanCode FROM PLANCODE order by PlanCode", cn)
        Dim dtrCustomer As Data.OleDb.OleDbDataReader
        dtrCustomer = cmdCustom.ExecuteReader
        While dtrCustomer.Read()
            Me.txtPlanCode.Items.Add(dtrCustomer("PLANCODE").ToString)
        End While
        dtrCustomer.Close()
        cn.Close()
        cn.Dispose()
        cn = Nothing
        Me.ComboBRANCHCODE.Items.Clear()

        Dim cn2 As New Data.OleDb.OleDbConnection(strConnAgent)
        cn2.Open()
        Dim cmdCustom2 As New Data.OleDb.OleDbCommand("SELECT BranchCode FROM BranchMaster", cn2)
        Dim dtrCustomer2 As Data.OleDb.OleDbDataReader
        dtrCustomer2 = cmdCustom2.ExecuteReader
        While dtrCustomer2.Read()
            Me.ComboBRANCHCODE.Items.Add(dtrCustomer2("BranchCode").ToString)
        End While
        dtrCustomer2.Close()
        cn2.Close()
        cn2.Dispose()
        cn2 = Nothing


        Me.ComboStatusCode.Items.Clear()

        Dim conSc As New Data.OleDb.OleDbConnection(strConnAgent)
        conSc.Open()
        Dim cmdCustomSC As New Data.OleDb.OleDbCommand("SELECT * FROM StatusCodes order by StatusCode", conSc)
        Dim dtrCustomerSC As Data.OleDb.OleDbDataReader
        dtrCustomerSC = cmdCustomSC.ExecuteReader
        While dtrCustomerSC.Read()
            ' Items are built as "code-type", which matches the text DGV_Pol_CellClick writes, so
            ' a loaded policy's status matches one of these items.
            Me.ComboStatusCode.Items.Add(dtrCustomerSC("StatusCode").ToString & "-" & dtrCustomerSC("StatusType").ToString)
        End While
        dtrCustomerSC.Close()
        conSc.Close()

    End Sub
    ''' <summary>
    ''' Binds DGV_Pol to the policies in PolicyMasterCopy, which holds only the rows the copy steps
    ''' put there.
    ''' </summary>
    Private Sub PutPolicyDataInGrid()
        ' The & operator joins parts into display strings. For example, day 5, month 3 and year
        ' 2001 give "5/3/2001". The FUP column uses the DOC day with the follow-up month and year.
        ' Column order here fixes the indexes used for the headers below.
        Dim strsql As String = "select PMPolicyNumber,PMDOCDD&'/'&PMDOCMM&'/'&PMDOCYYYY as DOC,PMDOCDD&'/'&PMfupMM&'/'&PMFUPYYYY as FUP,PMCustomerName,PMPlanCode&'/'&PMPolicyTerm&'/'&PMPremiumTerm as PlanTe,PMMode,PMSumAssured,PMtotalModalpremium,PMagencyCode from PolicymasterCOPY"
        Dim cn As New Data.OleDb.OleDbConnection(strConnAgent)
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        Dim da As Data.OleDb.OleDbDataAdapter = New Data.OleDb.OleDbDataAdapter(strsql, cn)
        Dim ds As New System.Data.DataSet()
        da.Fill(ds, "table1")
        Me.DGV_Pol.DataSource = ds.Tables(0)


        'Grid Column Heading
        Me.DGV_Pol.Columns(0).HeaderText = "Policy No"
        Me.DGV_Pol.Columns(0).Width = 80
        Me.DGV_Pol.Columns(1).HeaderText = "DOC"
        Me.DGV_Pol.Columns(1).Width = 70

        Me.DGV_Pol.Columns(2).HeaderText = "FUP"
        Me.DGV_Pol.Columns(2).Width = 70

        Me.DGV_Pol.Columns(3).HeaderText = "Customer Name"
        Me.DGV_Pol.Columns(3).Width = 170

        Me.DGV_Pol.Columns(4).HeaderText = "Pln/Trm/PPT"

        Me.DGV_Pol.Columns(5).HeaderText = "Mode"

        Me.DGV_Pol.Columns(6).HeaderText = "Sum Assured"

        Me.DGV_Pol.Columns(7).HeaderText = "Premium"

        Me.DGV_Pol.Columns(8).HeaderText = "Agency Code"

        DGV_Pol.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)

        cn.Close()


    End Sub
    ''' <summary>
    ''' Appends all PolicyMaster rows for customer code CC to PolicyMasterCopy. The insert uses
    ''' select *, so the two tables need the same column layout and order. The copy is not cleared
    ''' here, so calling this twice for one customer adds the rows twice.
    ''' </summary>
    Private Sub PutPolicyMastersInCopy(ByVal CC As String)

        Dim cmd As Data.OleDb.OleDbCommand
        Dim strSql As String

        strSql = "insert into policymastercopy select * from policymaster where PMcustomercode=?"
        Dim cn As New Data.OleDb.OleDbConnection(strConnAgent)
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        cmd = New Data.OleDb.OleDbCommand(strSql, cn)
        cmd.Parameters.AddWithValue("@CustomerCode", CC)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Binds DGV_Pol to every policy in PolicyMaster, using the same column layout as
    ''' PutPolicyDataInGrid. It then shows the total policy count in txt_totalpol.
    ''' </summary>
    Private Sub FillpolicyGrid()
        Dim strsql As String = "select PMPolicyNumber,PMDOCDD&'/'&PMDOCMM&'/'&PMDOCYYYY as DOC,PMDOCDD&'/'&PMfupMM&'/'&PMFUPYYYY as FUP,PMCustomerName,PMPlanCode&'/'&PMPolicyTerm&'/'&PMPremiumTerm as PlanTe,PMMode,PMSumAssured,PMtotalModalpremium,PMagencyCode from Policymaster"
        Dim cn As New Data.OleDb.OleDbConnection(strConnAgent)
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim da As Data.OleDb.OleDbDataAdapter = New Data.OleDb.OleDbDataAdapter(strsql, cn)
        Dim ds As New System.Data.DataSet()
        da.Fill(ds, "table1")
        Me.DGV_Pol.DataSource = ds.Tables(0)


        'Grid Column Heading
        Me.DGV_Pol.Columns(0).HeaderText = "Policy No"
        Me.DGV_Pol.Columns(0).Width = 80
        Me.DGV_Pol.Columns(1).HeaderText = "DOC"
        Me.DGV_Pol.Columns(1).Width = 70

        Me.DGV_Pol.Columns(2).HeaderText = "FUP"
        Me.DGV_Pol.Columns(2).Width = 70

        Me.DGV_Pol.Columns(3).HeaderText = "Customer Name"
        Me.DGV_Pol.Columns(3).Width = 170

        Me.DGV_Pol.Columns(4).HeaderText = "Pn/Tm/PPT"

        Me.DGV_Pol.Columns(5).HeaderText = "Mode"

        Me.DGV_Pol.Columns(6).HeaderText = "Sum Assured"

        Me.DGV_Pol.Columns(7).HeaderText = "Premium"

        Me.DGV_Pol.Columns(8).HeaderText = "Agency Code"

        DGV_Pol.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)

        ' The count uses its own connection, and any error is swallowed, leaving txt_totalpol with
        ' its previous text while the grid still shows.
        Try
            Dim conpol As New Data.OleDb.OleDbConnection(strConnAgent)
            If conpol.State = ConnectionState.Closed Then
                conpol.Open()
            End If
            Dim cmdpol As New Data.OleDb.OleDbCommand("select count(*) as countpolicy from Policymaster", conpol)
            Dim dtrpol As Data.OleDb.OleDbDataReader
            dtrpol = cmdpol.ExecuteReader
            If dtrpol.Read() Then
                Me.txt_totalpol.Text = dtrpol("countpolicy")

            End If
            dtrpol.Close()
            cmdpol.Dispose()
            cmdpol = Nothing
            conpol.Close()

            conpol.Dispose()
            conpol = Nothing
        Catch ex As Exception
        End Try


        ' The grid keeps its reference to the bound table after the DataSet is disposed.
        da.Dispose()
        ds.Dispose()


    End Sub

End Class
