' Looks up premium and rider rates for a policy form, and drives its plan-code, policy and
' customer search fields. Each Find method runs one parameterised query keyed on age, term and
' premium-paying term (plus plan number for tabular rates). It stores the first matching row's
' rate in a form-level field such as CIRate, PWBRate, TPrate or TRrate, or 0 when no row matches.
' Every Find method except FindTabularPrm uses the shared conn field and ends by closing,
' disposing and clearing it, so conn must hold a new connection before each of them. The event
' handlers open their own connections from Module8.u.strConnAgent and fill grids or text boxes
' from prefix or exact-match searches.
Imports System.Data.OleDb

Partial Public Class POLICY_MASTER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ages below 20 are raised to 20 before the lookup, so an entry age of 18 reads the age-20 row
    ''' of CIRates.
    ''' </summary>
    Private Sub FindCIRiderRate(ByVal EntryAge, ByVal PolTerm, ByVal ppt)
        Dim CritSel As String
        If EntryAge < 20 Then
            EntryAge = 20
        End If
        CritSel = ("SELECT rate from CIRates where age = ?")
        CritSel = CritSel & " and term = ? and premterm = ?"
        Dim oleDbCmd = New OleDbCommand(CritSel, conn)
        ' OleDb placeholders are positional and the parameter names are ignored, so values must be
        ' added in the same order as the question marks: age, term, premterm.
        oleDbCmd.Parameters.AddWithValue("@age", EntryAge)
        oleDbCmd.Parameters.AddWithValue("@term", PolTerm)
        oleDbCmd.Parameters.AddWithValue("@premterm", ppt)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim Prate3 As OleDbDataReader = oleDbCmd.ExecuteReader()
        ' Read moves to the first row. If several rows match, only that first row's rate is used;
        ' HasRows then decides between that rate and 0.
        Prate3.Read()
        If Prate3.HasRows Then
            CIRate = Prate3.Item("rate")

        Else
            CIRate = 0
        End If
        oleDbCmd.Dispose()
        oleDbCmd = Nothing
        ' The shared conn is closed, disposed and set to Nothing here, so the next method that
        ' uses conn needs it reassigned first.
        conn.Close()
        conn.Dispose()

        conn = Nothing
    End Sub
    ''' <summary>
    ''' Reads the same kind of rate as FindCIRiderRate from CIRRates162 into CIRate, but with no age
    ''' floor, so ages under 20 are looked up as given.
    ''' </summary>
    Private Sub FindCIRiderRate162(ByVal EntryAge, ByVal PolTerm, ByVal ppt)
        Dim CritSel As String

        CritSel = ("SELECT rate from CIRRates162 where age = ?")
        CritSel = CritSel & " and term = ? and premterm = ?"
        Dim oleDbCmd = New OleDbCommand(CritSel, conn)
        oleDbCmd.Parameters.AddWithValue("@age", EntryAge)
        oleDbCmd.Parameters.AddWithValue("@term", PolTerm)
        oleDbCmd.Parameters.AddWithValue("@premterm", ppt)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim Prate3 As OleDbDataReader = oleDbCmd.ExecuteReader()
        Prate3.Read()
        If Prate3.HasRows Then
            CIRate = Prate3.Item("rate")

        Else
            CIRate = 0
        End If
        oleDbCmd.Dispose()
        oleDbCmd = Nothing
        conn.Close()
        conn.Dispose()

        conn = Nothing
    End Sub
    Private Sub FINDPWBriderRate(ByVal Entryage, ByVal polterm, ByVal ppt)
        Dim SearchStr As String
        ' The floor and the query both use the form-level Age, not the Entryage argument, which is
        ' never read. Raising Age to 20 here changes Age for later code as well.
        If Age < 20 Then
            Age = 20
        End If

        SearchStr = ("SELECT rate from pwbratesnew where age = ?")
        SearchStr = SearchStr & " and term = ? and premterm = ?"
        Dim oleDbCmd = New OleDbCommand(SearchStr, conn)
        oleDbCmd.Parameters.AddWithValue("@age", Age)
        oleDbCmd.Parameters.AddWithValue("@term", polterm)
        oleDbCmd.Parameters.AddWithValue("@premterm", ppt)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim Prate As OleDbDataReader = oleDbCmd.ExecuteReader()
        Prate.Read()
        If Prate.HasRows Then
            PWBRate = Prate.Item("rate")
        Else
            PWBRate = 0
        End If

        oleDbCmd.Dispose()
        oleDbCmd = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing
    End Sub

    ''' <summary>
    ''' Opens its own connection from Module8.u.strConnXLDB instead of the shared conn, so conn is
    ''' neither required nor cleared by this lookup.
    ''' </summary>
    Private Sub FindTabularPrm(ByVal plan, ByVal age, ByVal policyterm, ByVal prmterm)
        Dim CritSel As String
        Dim CnRates As OleDbConnection = New OleDbConnection(Module8.u.strConnXLDB)
        CritSel = ("SELECT Rate from TPrates where planno = ?")
        CritSel = CritSel & " and term = ? and premterm = ? and age = ?"
        Dim oleDbCmd = New OleDbCommand(CritSel, CnRates)
        ' Added in placeholder order (planno, term, premterm, age). Reordering these lines would
        ' bind values to the wrong columns.
        oleDbCmd.Parameters.AddWithValue("@planno", plan)
        oleDbCmd.Parameters.AddWithValue("@term", policyterm)
        oleDbCmd.Parameters.AddWithValue("@premterm", prmterm)
        oleDbCmd.Parameters.AddWithValue("@age", age)
        If CnRates.State = ConnectionState.Closed Then CnRates.Open()
        Dim Prate3 As OleDbDataReader = oleDbCmd.ExecuteReader()
        Prate3.Read()
        If Prate3.HasRows Then
            TPrate = Prate3.Item("rate")
        Else
            TPrate = 0
        End If
        oleDbCmd.Dispose()
        oleDbCmd = Nothing

        CnRates.Close()
        CnRates.Dispose()
        CnRates = Nothing
    End Sub
    ''' <summary>
    ''' Same lookup as FindTabularPrm against TPrates179, but through the shared conn, which it
    ''' clears afterwards.
    ''' </summary>
    Private Sub FindTabularPrm179(ByVal plan, ByVal age, ByVal policyterm, ByVal prmterm)
        Dim CritSel As String
        CritSel = ("SELECT Rate from TPrates179 where planno = ?")
        CritSel = CritSel & " and term = ? and premterm = ? and age = ?"
        Dim oleDbCmd = New OleDbCommand(CritSel, conn)
        oleDbCmd.Parameters.AddWithValue("@planno", plan)
        oleDbCmd.Parameters.AddWithValue("@term", policyterm)
        oleDbCmd.Parameters.AddWithValue("@premterm", prmterm)
        oleDbCmd.Parameters.AddWithValue("@age", age)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim Prate3 As OleDbDataReader = oleDbCmd.ExecuteReader()
        Prate3.Read()
        If Prate3.HasRows Then
            TPrate = Prate3.Item("rate")
        Else
            TPrate = 0
        End If
        oleDbCmd.Dispose()
        oleDbCmd = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing
    End Sub
    Private Sub FindTabularPrm186(ByVal plan, ByVal age, ByVal policyterm, ByVal prmterm)
        Dim CritSel As String
        ' FirstYear is aliased to rate so the reader code below stays the same as in the other
        ' lookups. FindTabularPrm186S reads SubseYear into the same TPrate, so a caller wanting
        ' both must copy TPrate between the two calls.
        CritSel = ("SELECT FirstYear as rate from TPrates186 where planno = ?")
        CritSel = CritSel & " and term = ? and premterm = ? and age = ?"
        Dim oleDbCmd = New OleDbCommand(CritSel, conn)
        oleDbCmd.Parameters.AddWithValue("@planno", plan)
        oleDbCmd.Parameters.AddWithValue("@term", policyterm)
        oleDbCmd.Parameters.AddWithValue("@premterm", prmterm)
        oleDbCmd.Parameters.AddWithValue("@age", age)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim Prate3 As OleDbDataReader = oleDbCmd.ExecuteReader()
        Prate3.Read()
        If Prate3.HasRows Then
            TPrate = Prate3.Item("rate")
        Else
            TPrate = 0
        End If
        oleDbCmd.Dispose()
        oleDbCmd = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing
    End Sub
    Private Sub FindTabularPrm186S(ByVal plan, ByVal age, ByVal policyterm, ByVal prmterm)
        Dim CritSel As String
        ' Subsequent-year rate from TPrates186, aliased to rate so it lands in TPrate like the
        ' first-year rate.
        CritSel = ("SELECT SubseYear as rate from TPrates186 where planno = ?")
        CritSel = CritSel & " and term = ? and premterm = ? and age = ?"
        Dim oleDbCmd = New OleDbCommand(CritSel, conn)
        oleDbCmd.Parameters.AddWithValue("@planno", plan)
        oleDbCmd.Parameters.AddWithValue("@term", policyterm)
        oleDbCmd.Parameters.AddWithValue("@premterm", prmterm)
        oleDbCmd.Parameters.AddWithValue("@age", age)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim Prate3 As OleDbDataReader = oleDbCmd.ExecuteReader()
        Prate3.Read()
        If Prate3.HasRows Then
            TPrate = Prate3.Item("rate")
        Else
            TPrate = 0
        End If
        oleDbCmd.Dispose()
        oleDbCmd = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing
    End Sub
    Private Sub FindTermRiderRate(ByVal age, ByVal Polterm, ByVal ppt)
        Dim CritSel As String
        CritSel = ("SELECT rate from ridersratenew where age = ?")
        ' Rider code is fixed at 1 in the SQL, so only rows for that rider are considered.
        CritSel = CritSel & " and term = ? and premterm = ? and ridercode = 1"
        Dim oleDbCmd = New OleDbCommand(CritSel, conn)
        oleDbCmd.Parameters.AddWithValue("@age", age)
        oleDbCmd.Parameters.AddWithValue("@term", Polterm)
        oleDbCmd.Parameters.AddWithValue("@premterm", ppt)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim Prate As OleDbDataReader = oleDbCmd.ExecuteReader()
        Prate.Read()
        If Prate.HasRows Then
            TRrate = Prate.Item("rate")
        Else
            TRrate = 0
        End If
        oleDbCmd.Dispose()
        oleDbCmd = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing
    End Sub
    Private Sub FindTermRiderRate162(ByVal age, ByVal Polterm, ByVal ppt)
        Dim CritSel As String
        ' Same rider-code-1 lookup as FindTermRiderRate, against termriders162, also writing
        ' TRrate.
        CritSel = ("SELECT rate from termriders162 where age = ?")
        CritSel = CritSel & " and term = ? and premterm = ? and ridercode = 1"
        Dim oleDbCmd = New OleDbCommand(CritSel, conn)
        oleDbCmd.Parameters.AddWithValue("@age", age)
        oleDbCmd.Parameters.AddWithValue("@term", Polterm)
        oleDbCmd.Parameters.AddWithValue("@premterm", ppt)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim Prate As OleDbDataReader = oleDbCmd.ExecuteReader()
        Prate.Read()
        If Prate.HasRows Then
            TRrate = Prate.Item("rate")
        Else
            TRrate = 0
        End If
        oleDbCmd.Dispose()
        oleDbCmd = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing
    End Sub
    Private Sub TextBox2_KeyUp(sender As Object, e As KeyEventArgs)
        Dim len As Integer = 0
        len = SrchPlanCode.Text.Length

        ' Clearing the box skips the search, so the grid keeps its previous results.
        If SrchPlanCode.Text <> "" Then
            If Not IsNumeric((SrchPlanCode.Text)) Then
                MsgBox("Plan Code Should be Numeric", MsgBoxStyle.Information, Module8.u.strCompany)
                SrchPlanCode.Text = ""
                Exit Sub
            End If
            ' Prefix search: the match length is the current text length, so typing "18" compares
            ' left(PMPlanCode,2) with "18" and lists plans 184, 185, 186 and so on. DOC and FUP
            ' are built as day/month/year strings, and FUP takes its day from PMDOCDD.
            Dim sql As String = "select PMPolicyNumber,PMDOCDD&'/'&PMDOCMM&'/'&PMDOCYYYY as DOC,PMDOCDD&'/'&PMfupMM&'/'&PMFUPYYYY as FUP,PMCustomerName,PMPlanCode&'/'&PMPolicyTerm&'/'&PMPremiumTerm as PlanTe,PMMode,PMSumAssured,PMtotalModalpremium,PMagencyCode from Policymaster where left(PMPlanCode," & len & ") = ?"
            ' This local conn shadows the form's shared conn field, so the rate lookups'
            ' connection is untouched.
            Dim conn As New OleDb.OleDbConnection(Module8.u.strConnAgent)
            If (conn.State) = ConnectionState.Open Then conn.Close()
            conn.Open()
            Dim dt As New OleDbDataAdapter(sql, conn)
            dt.SelectCommand.Parameters.AddWithValue("@plancode", SrchPlanCode.Text)
            Dim dssearch As New DataSet
            dt.Fill(dssearch, "table1")
            ' Headers and widths are set by column index, so they follow the order of the SELECT
            ' list; adding or moving a selected column shifts every label.
            DGV_Pol.DataSource = dssearch.Tables(0)
            DGV_Pol.Columns(0).HeaderText = "Policy No"
            DGV_Pol.Columns(0).Width = 80
            DGV_Pol.Columns(1).HeaderText = "DOC"
            DGV_Pol.Columns(1).Width = 70
            DGV_Pol.Columns(2).HeaderText = "FUP"
            DGV_Pol.Columns(2).Width = 70
            DGV_Pol.Columns(3).HeaderText = "Customer Name"
            DGV_Pol.Columns(3).Width = 170
            DGV_Pol.Columns(4).HeaderText = "Pln/Trm/PPT"
            DGV_Pol.Columns(5).HeaderText = "Mode"
            DGV_Pol.Columns(6).HeaderText = "Sum Assured"
            DGV_Pol.Columns(7).HeaderText = "Premium"
            DGV_Pol.Columns(8).HeaderText = "Agency Code"
            DGV_Pol.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
            conn.Close()
        End If
    End Sub
    Private Sub txtDefPeriod_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' The key is suppressed whenever NumbersOnly returns True for this character and box.
        e.Handled = Module8.u.NumbersOnly(e.KeyChar, txtDefPeriod)
    End Sub

    Private Sub txtPlanCode_LostFocus(sender As System.Object, e As System.EventArgs)
        ' The three VD date boxes are enabled only for plan codes 102, 185, 184 and 159; any other
        ' text, including empty, disables them.
        If Not (txtPlanCode.Text = "102" Or txtPlanCode.Text = "185" Or txtPlanCode.Text = "184" Or txtPlanCode.Text = "159") Then
            txtVDdd.Enabled = False
            txtVDmm.Enabled = False
            txtVDyyyy.Enabled = False
        Else
            txtVDdd.Enabled = True
            txtVDmm.Enabled = True
            txtVDyyyy.Enabled = True

        End If
    End Sub

    Private Sub txtPlanCode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        If Not txtPlanCode.Text = "" Then
            Dim ConnAgent As OleDbConnection = New OleDbConnection(Module8.u.strConnAgent)
            ConnAgent.Open()
            Dim cmd As OleDbCommand = New OleDbCommand("SELECT PlanName FROM PLANCODEstable WHERE PLANCODE=?", ConnAgent)
            ' Trimmed so stray spaces around the selected code still match PLANCODE.
            cmd.Parameters.AddWithValue("@plancode", Trim(txtPlanCode.Text))
            Dim reader As OleDbDataReader = cmd.ExecuteReader()
            ' When no plan matches, txtPlanName keeps whatever name it showed before.
            If reader.Read() Then
                txtPlanName.Text = reader.Item("PLANNAME").ToString

            End If
            reader.Close()


            ConnAgent.Close()

        End If
    End Sub
    Private Sub txtPMCustomerCode_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)

        ' The customer results panel is shown on every key release, even before the search runs.
        Panel2.Visible = True
        Panel2.BringToFront()
        DataGridView1.Visible = True

        Dim ds As DataSet
        Dim dv As DataView
        Dim filter As String
        Dim len As Integer = 0
        len = txtPMCustomerCode.Text.Length
        Dim conn As New OleDbConnection(Module8.u.strConnAgent)
        filter = String.Empty
        ' Exact match on the code, not a prefix. Val reads only the leading number, so "12A"
        ' searches code 12 and text with no leading digits searches 0.
        filter = "SELECT CustomerCode as CUSTOMER_CODE,CustomerName as CUSTOMER_NAME,CustomerAdd01 as ADDRESS,CustomerDOB as DOB FROM CustomerMaster where CustomerCode = " & Val(txtPMCustomerCode.Text) & ""
        Dim da As New OleDbDataAdapter(filter, conn)
        ds = New DataSet
        ' The adapter opens and closes the connection itself when it starts closed, so there is no
        ' explicit Open call.
        da.Fill(ds, "cNames")
        dv = ds.Tables("CNames").DefaultView
        DataGridView1.DataSource = dv.Table
        conn.Close()
        conn.Dispose()
        conn = Nothing

    End Sub

    Private Sub txtPMCustomerName_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Dim CurVal As Boolean = True
        Dim KeyIsDelete As Boolean = False
        Dim PrevVal As Boolean = False
        Dim KeyIsLower As Boolean = False
        Dim KeyIsUpper As Boolean = False
        Dim KeyCode As Integer
        KeyCode = Asc(e.KeyChar)

        ' Backspace (8) and space (32) are always allowed. Otherwise the key is allowed only if it
        ' is Delete (127), A to Z (Keys.A to Keys.Z, 65 to 90) or a to z (97 to 122).
        If Not ((KeyCode = 8) Or (KeyCode = 32)) Then
            KeyIsDelete = (KeyCode = 127)
            If Not KeyIsDelete Then
                KeyIsUpper = ((KeyCode >= Keys.A) And (KeyCode <= Keys.Z))
                If Not KeyIsUpper Then
                    KeyIsLower = ((KeyCode >= 97) And (KeyCode <= 122))
                    If Not KeyIsLower Then
                        CurVal = False

                        PrevVal = True
                    End If
                End If
            End If
        End If

        If KeyIsDelete Then
            If KeyIsDelete Or KeyIsLower Then
                If KeyIsDelete Or KeyIsUpper Then
                    KeyIsDelete = False
                End If
                KeyIsUpper = False
            End If
            KeyIsLower = False
            CurVal = True
        End If

        PrevVal = False
        ' Any other key, such as the digit 5 (code 53), a hyphen or Enter, ends with CurVal False
        ' and is discarded.
        If Not CurVal Then
            'never allow symbols at all
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtPMCustomerName_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPMCustomerName.KeyUp


        Dim ds As DataSet
        Dim dv As DataView
        Dim filter As String
        Dim len As Integer = 0
        len = txtPMCustomerName.Text.Length
        Dim conn As New OleDbConnection(Module8.u.strConnAgent)
        filter = String.Empty
        ' Upper casing is switched on here, so characters typed after the first key release appear
        ' in capitals.
        txtPMCustomerName.CharacterCasing = CharacterCasing.Upper
        Panel2.Visible = True
        Panel2.BringToFront()
        DataGridView1.Visible = True
        ' Prefix search like the plan-code search: with "RA" typed, len is 2 and rows whose first
        ' two name characters equal "RA" are listed.
        filter = "SELECT CustomerCode as CUSTOMER_CODE,CustomerName as CUSTOMER_NAME,CustomerAdd01 as ADDRESS,CustomerDOB as DOB FROM CustomerMaster where left(Customername," & len & ") = ?"
        Dim da As New OleDbDataAdapter(filter, conn)
        da.SelectCommand.Parameters.AddWithValue("@customername", txtPMCustomerName.Text.ToString)
        ds = New DataSet
        da.Fill(ds, "cNames")
        dv = ds.Tables("CNames").DefaultView
        ' The grid binds to the table itself, not the default view, so the view adds no filtering
        ' or sorting.
        DataGridView1.DataSource = dv.Table
        da.Dispose()
        ds.Dispose()

    End Sub

    Private Sub txtPMCustomerName_LostFocus(sender As System.Object, e As System.EventArgs)
        ' Upper-cases any text entered before CharacterCasing took effect, such as pasted text.
        txtPMCustomerName.Text = UCase(txtPMCustomerName.Text)
    End Sub

End Class
