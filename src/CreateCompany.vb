' Maintains company records in NewCompanyMaster and links policies in NewPolicyMaster to a company
' by writing the company code into CusCompanyCode. Button12 lists every company in ClosePol, and a
' click there loads the company into the text boxes through AllDetails and its linked policies
' into D3 through ComAllPol. Typing in txtPolName fills D2 with lapsed or in-force policies
' matching a name or policy-number prefix. Button1 copies checked D2 rows into D3 tagged with the
' code in TextBox8, Button4 writes the D3 codes to the database, and Button2 unlinks checked rows
' at once. Compynames and TextBox8 carry the current company between these steps, and each
' database routine opens and closes its own connection.
Imports Perfect_Agent_Plus.Common
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Public Class CreateCompany
    ''' <summary>
    ''' Row count written by Fcount.
    ''' </summary>
    Dim TotalMem As Integer = 0
    ''' <summary>
    ''' Name of the company currently loaded or saved; Button1 refuses to run while it is empty.
    ''' </summary>
    Dim Compynames As String = ""
    ''' <summary>
    ''' Set by ppphone to the Types value of the last matching ClosedPolicy row.
    ''' </summary>
    Dim CompyPhone As String = ""
    ''' <summary>
    ''' Number of rows read by Pcount.
    ''' </summary>
    Dim TotalPol As Integer = 0
    Dim FamilyC As String
    ''' <summary>
    ''' Index of the ClosePol row clicked in ClosePol_CellClick.
    ''' </summary>
    Dim DR As Integer
    ''' <summary>
    ''' Index of the D2 row that the next search result is written into while D2 is being filled.
    ''' </summary>
    Dim DR1 As Integer
    ''' <summary>
    ''' Tick counter that drives the Label7 blink in Timer1_Tick; it cycles from 0 to 4 and back.
    ''' </summary>
    Dim times As Integer = 0
    Dim colours As Integer = 0
    Dim PolArray As String()
    Dim addcell As String = "No"
    Dim Actr As Integer
    Dim FamlyExists As Boolean
    Dim DR2 As Integer
    ''' <summary>
    ''' Company code taken from the clicked ClosePol row and passed to AllDetails and ComAllPol.
    ''' </summary>
    Dim Fcode As String
    Dim NameExists As Boolean
    ''' <summary>
    ''' Fields from PMPolicyNo to PMStatus are filled together by DatailsFromPolicyMaster from one
    ''' policy row.
    ''' </summary>
    Dim PMPolicyNo As String
    Dim PMPlanTermPPT As String
    Dim PMDOC As String
    Dim PMFUP As String
    Dim PMSA As String
    Dim PMMODE As String
    Dim PMStatus As String

    ''' <summary>
    ''' Reruns the policy search on each key release, so D2 always reflects the full current text of
    ''' txtPolName.
    ''' </summary>
    Private Sub txtPolName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPolName.KeyUp
        Dim QS As String
        Dim CUN As OleDbConnection
        Dim CUSCMD As OleDbCommand
        Dim RDS As OleDbDataReader
        Dim I As Integer
        Dim M As Integer
        Dim ACode As String
        Dim LL As Integer
        Dim SearchText As String

        ' CharacterCasing is set on every key release to keep the box uppercase; the name query
        ' also applies ucase to the column, so the comparison is made in uppercase on both sides.
        txtPolName.CharacterCasing = CharacterCasing.Upper


        ' D2 is cut back to one row and DR2 restarts at 0, so results are written from the top.
        ' Each record goes into row DR2 and RowCount then grows by one, so a blank row always
        ' trails the data; the RemoveAt after the loop drops that trailing row.
        D2.RowCount = 1
        DR2 = 0
        M = 0
        LL = 0

        Dim RowNo As Integer

        I = 0
        RowNo = 0
        ' Blanks columns 1 to 7 of whatever rows remain after the reset.
        For I = 1 To 7
            For RowNo = 0 To D2.RowCount - 1
                D2.Rows(RowNo).Cells(I).Value = ""
            Next
        Next

        ' M is the prefix length. The query compares the first M characters of the field with the
        ' typed text, so typing "RAM" gives M = 3 and matches a name such as "RAMESH". M is an
        ' Integer taken from Length, so it is placed straight into the SQL, while the typed text
        ' travels as a parameter.
        M = txtPolName.Text.Length
        QS = ""

        ' Text that IsNumeric accepts searches PolicyNumber, and anything else searches CusName.
        ' For example, "1234" matches policy numbers starting with 1234. Only StatusCode 2 and 3
        ' rows are returned.
        If IsNumeric(txtPolName.Text) = False Then
            QS = "select * from NewPolicyMaster where (StatusCode='2' or StatusCode='3') and ucase(mid(CusName,1," & M & "))=?"
            SearchText = UCase(txtPolName.Text)
        Else

            QS = "select * from NewPolicyMaster where (StatusCode='2' or StatusCode='3') and mid(PolicyNumber,1," & M & ")=?"
            SearchText = txtPolName.Text
        End If

        CUN = New OleDbConnection(strConnAgent)
        If CUN.State = ConnectionState.Closed Then CUN.Open()
        CUSCMD = New OleDbCommand(QS, CUN)
        CUSCMD.Parameters.AddWithValue("?", SearchText)
        RDS = CUSCMD.ExecuteReader
        While RDS.Read
            Dim Sta As String
            Sta = RDS![StatusCode]
            ' Status codes become display text: 3 becomes INFORCED, 2 becomes LAPSED and 1 becomes
            ' Closed. The query filter means only the first two can arrive here.
            If Sta = "3" Then Sta = "INFORCED"
            If Sta = "2" Then Sta = "LAPSED"
            If Sta = "1" Then Sta = "Closed"

            D2.Item(1, DR2).Value = RDS![PolicyNumber]

            ACode = RDS![CusCompanyCode]
            ' "CO0" is the code Button2 writes when a policy is unlinked, so it is shown as a
            ' blank company.
            If ACode = "CO0" Then ACode = ""
            D2.Item(2, DR2).Value = "" & ACode

            D2.Item(3, DR2).Value = RDS![CusName]
            ' Column 4 joins three fields with slashes, so PlanCode 814, Term 20 and PPT 15 appear
            ' as "814/20/15".
            D2.Item(4, DR2).Value = RDS![PlanCode] & "/" & RDS.Item("Term") & "/" & RDS.Item("PPT")
            D2.Item(5, DR2).Value = CStr(RDS.Item("DOC"))
            D2.Item(6, DR2).Value = CStr(RDS.Item("FUP"))
            D2.Item(7, DR2).Value = RDS.Item("SumAssured")
            D2.Item(8, DR2).Value = CStr(RDS.Item("Mode"))
            D2.Item(9, DR2).Value = Sta
            DR2 = DR2 + 1
            D2.RowCount = D2.RowCount + 1
        End While
        RDS.Close()
        RDS = Nothing
        CUSCMD.Dispose()
        CUSCMD = Nothing
        CUN.Close()
        CUN.Dispose()
        CUN = Nothing
        D2.Rows.RemoveAt(D2.Rows.Count - 1)

    End Sub

    ''' <summary>
    ''' Linear scan of D3 column 1 that returns True if any row already holds polno. Button1 uses it
    ''' so the same policy is not added to D3 twice.
    ''' </summary>
    Private Function findPol(ByVal polno As String) As Boolean
        findPol = False
        For R = 0 To D3.Rows.Count - 1
            If D3.Rows(R).Cells(1).Value = polno Then
                findPol = True
            End If
        Next
        Return findPol
    End Function

    ''' <summary>
    ''' Adds each checked D2 row to D3 under the company code in TextBox8. Only the grid changes
    ''' here; Button4 writes the links to the database.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim srvm As String
        Dim fccta As String

        FamlyExists = False

        If Compynames = "" Then
            MsgBox("Select Company Name First.", MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If

        Dim FamilyCode As String
        ' Column 0 of D2 is the check box. Rows already present in D3 are skipped silently.
        For NN = 0 To D2.Rows.Count - 1
            If D2.Rows(NN).Cells(0).Value = True Then
                Dim i As Integer
                Dim n As Integer
                If findPol(D2.Rows(NN).Cells(1).Value) = True Then

                Else

                    ' CheckCode runs a fresh count query for each checked row. The first time the
                    ' code in TextBox8 is not found, the whole loop stops, leaving any rows added
                    ' so far in D3.
                    If CheckCode() = 0 Then
                        MsgBox("Company Code :" & TextBox8.Text & " Not Found. Please Save Record First...", MsgBoxStyle.Critical, strCompany)
                        Exit For
                    Else
                        FamilyCode = TextBox8.Text
                    End If
                    ' Values are copied column for column from D2, except column 2, which receives
                    ' the company code in place of the policy's current code.
                    D3.Rows.Add(False, D2.Rows(NN).Cells(1).Value, FamilyCode, D2.Rows(NN).Cells(3).Value, D2.Rows(NN).Cells(4).Value, D2.Rows(NN).Cells(5).Value, D2.Rows(NN).Cells(6).Value, D2.Rows(NN).Cells(7).Value, D2.Rows(NN).Cells(8).Value, D2.Rows(NN).Cells(9).Value)
                End If
            End If
        Next
    End Sub

    Private Sub D2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles D2.CellClick
        addcell = "Yes"
    End Sub

    ''' <summary>
    ''' Unlinks every checked D3 row by writing "CO0" to its policy in the database at once, then
    ''' removes the row. The loop walks a list copy of the rows, so removing rows does not disturb
    ''' the enumeration.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        For mem = 0 To D3.Rows.Count - 1
            For Each gridRow As DataGridViewRow In D3.Rows.Cast(Of DataGridViewRow)().ToList()
                If gridRow.Cells(0).Value = True Then
                    UpdateFamily2("CO0", gridRow.Cells(1).Value)
                    D3.Rows.Remove(gridRow)

                End If
            Next
        Next


    End Sub

    ''' <summary>
    ''' Writes the company code in column 2 of every D3 row to the policy in column 1, using one
    ''' connection per row. ShowAllDetails then reruns the D2 search so D2's company column shows
    ''' the new links.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        For n = 0 To D3.Rows.Count - 1
            UpdateFamily2(D3.Rows(n).Cells(2).Value, D3.Rows(n).Cells(1).Value)
        Next
        ShowAllDetails()
        MsgBox("Record Updated Successfully.", MsgBoxStyle.Information, strCompany)

    End Sub

    ''' <summary>
    ''' Sets CusCompanyCode for one policy. OleDb binds "?" placeholders by position, so the code
    ''' must be added before the policy number. If(x, "") sends an empty string for Nothing, and a
    ''' policy number that matches no row simply updates nothing.
    ''' </summary>
    Private Sub UpdateFamily2(ByVal ComCode As String, ByVal PolNo As String)
        Dim FCMD As OleDbCommand
        Dim FCUN As OleDbConnection
        Dim QUERY55 As String

        QUERY55 = "update NewPolicyMaster set CusCompanyCode=? where PolicyNumber =?"

        FCUN = New OleDbConnection(strConnAgent)
        If FCUN.State = ConnectionState.Closed Then
            FCUN.Open()

        End If
        FCMD = New OleDbCommand(QUERY55, FCUN)
        FCMD.Parameters.AddWithValue("?", If(ComCode, ""))
        FCMD.Parameters.AddWithValue("?", If(PolNo, ""))
        FCMD.ExecuteNonQuery()
        FCUN.Close()
        FCUN.Dispose()
        FCUN = Nothing


    End Sub


    Private Sub CreateCompany_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Updates three CustomerMaster fields for one customer. The two Integer arguments are placed
    ''' directly in the SQL text, and the two strings are bound in placeholder order: CustomerMF
    ''' first, then Field1.
    ''' </summary>
    Private Sub UpdateFamily(ByVal CustMF As String, ByVal FamilyField As String, ByVal Field16Value As Integer, ByVal CustCode As Integer)
        Dim FCMD As OleDbCommand
        Dim FCUN As OleDbConnection
        Dim QUERY55 As String

        QUERY55 = "update CustomerMaster set " & _
                  "CustomerMF=?, " & _
                  "Field1 =?, " & _
                  "Field16=" & Field16Value & _
              " where CustomerCode =" & CustCode & ""
        FCUN = New OleDbConnection(strConnAgent)
        If FCUN.State = ConnectionState.Closed Then
            FCUN.Open()

        End If
        FCMD = New OleDbCommand(QUERY55, FCUN)
        FCMD.Parameters.AddWithValue("?", If(CustMF, ""))
        FCMD.Parameters.AddWithValue("?", If(FamilyField, ""))
        FCMD.ExecuteNonQuery()
        FCUN.Close()
        FCUN.Dispose()
        FCUN = Nothing
    End Sub

    Private Sub FindIfFamlyMasterExists(ByVal Ccode As String)
        Dim FAMCMD As OleDbCommand
        Dim FAMC As OleDbConnection
        Dim FAMDR As OleDbDataReader
        Dim CUSQUERY As String

        CUSQUERY = "select * from NewCustomarMaster where PolCode=?"
        FAMC = New OleDbConnection(strConnAgent)
        If FAMC.State = ConnectionState.Closed Then FAMC.Open()
        FAMCMD = New OleDbCommand(CUSQUERY, FAMC)
        FAMCMD.Parameters.AddWithValue("?", If(Ccode, ""))
        FAMDR = FAMCMD.ExecuteReader

        FAMDR.Read()


        FAMCMD.Dispose()
        FAMCMD = Nothing
        FAMC.Close()
        FAMC.Dispose()
        FAMC = Nothing
    End Sub
    ''' <summary>
    ''' Reads Types for every ClosedPolicy row with this holder name. The loop leaves CompyPhone
    ''' holding the last row's value and leaves it unchanged when no row matches.
    ''' </summary>
    Private Sub ppphone(ByVal pp As String)
        Dim CC As OleDbCommand
        Dim CCC As OleDbConnection
        Dim DR As OleDbDataReader
        Dim QR As String

        QR = "select Types from ClosedPolicy where PolicyHolderName=?"
        CCC = New OleDbConnection(strConnAgent)
        If CCC.State = ConnectionState.Closed Then CCC.Open()
        CC = New OleDbCommand(QR, CCC)
        CC.Parameters.AddWithValue("?", If(pp, ""))

        DR = CC.ExecuteReader

        While DR.Read
            CompyPhone = DR![Types]

        End While

        CC.Dispose()
        CC = Nothing
        CCC.Close()
        CCC.Dispose()
        CCC = Nothing
    End Sub

    ''' <summary>
    ''' Loads one company by code into the edit boxes. If several rows match, the last one wins; if
    ''' none match, the boxes keep their earlier contents.
    ''' </summary>
    Private Sub AllDetails(ByVal PCD As String)
        Dim CC As OleDbCommand
        Dim CCC As OleDbConnection
        Dim DR As OleDbDataReader
        Dim QR As String

        QR = "select * from NewCompanyMaster where ComCode=?"
        CCC = New OleDbConnection(strConnAgent)
        If CCC.State = ConnectionState.Closed Then CCC.Open()
        CC = New OleDbCommand(QR, CCC)
        CC.Parameters.AddWithValue("?", If(PCD, ""))

        DR = CC.ExecuteReader

        While DR.Read
            Me.TextBox8.Text = DR![ComCode]
            Me.ComName.Text = DR![ComName]
            Me.TextBox1.Text = DR![ComAdd1]
            Me.TextBox2.Text = DR![ComAdd2]
            Me.TextBox3.Text = DR![ComAdd3]
            Me.TextBox4.Text = DR![ComPIN]
            Me.TextBox5.Text = DR![ComConPersionName]
            Me.TextBox6.Text = DR![ComConPersionMob]
            Me.TextBox7.Text = DR![ComLand]
            Me.TextBox9.Text = DR![ComEmail]

        End While

        CC.Dispose()
        CC = Nothing
        CCC.Close()
        CCC.Dispose()
        CCC = Nothing

        ' Copying the name into Compynames is what lets Button1 add policies for this company.
        Compynames = ComName.Text
    End Sub
    ''' <summary>
    ''' Rebuilds D3 from the database with the policies currently linked to the given code. Clearing
    ''' D3 first discards any rows added by Button1 that were not yet saved with Button4.
    ''' </summary>
    Private Sub ComAllPol(ByVal PCD As String)
        D3.Rows.Clear()
        Dim CC As OleDbCommand
        Dim CCC As OleDbConnection
        Dim DR As OleDbDataReader
        Dim QR As String

        QR = "select * from NewPolicyMaster where CusCompanyCode=?"
        CCC = New OleDbConnection(strConnAgent)
        If CCC.State = ConnectionState.Closed Then CCC.Open()
        CC = New OleDbCommand(QR, CCC)
        CC.Parameters.AddWithValue("?", If(PCD, ""))

        DR = CC.ExecuteReader

        While DR.Read
            Dim PNO As String
            Dim CCD As String
            Dim Pname As String
            Dim Phone As String
            Dim Doc As String
            Dim Fup As String
            Dim PP As String
            Dim SA As String
            Dim MD As String
            Dim SSS As String

            PNO = DR![PolicyNumber]
            CCD = DR![CusCompanyCode]
            Pname = DR![CusName]
            PP = DR![PlanCode] & "/" & DR.Item("Term") & "/" & DR.Item("PPT")
            Doc = DR.Item("DOC")
            Fup = DR.Item("FUP")
            SA = DR.Item("SumAssured")
            MD = DR.Item("Mode")
            SSS = DR![StatusCode]
            If SSS = "3" Then SSS = "INFORCED"
            If SSS = "2" Then SSS = "LAPSED"
            If SSS = "1" Then SSS = "Closed"

            ' The column order matches the rows Button1 adds: check box, policy number, company
            ' code, name, plan/term/PPT, DOC, FUP, sum assured, mode and status. findPol and
            ' Button4 rely on columns 1 and 2.
            D3.Rows.Add(False, PNO, CCD, Pname, PP, Doc, Fup, SA, MD, "" & SSS)

        End While

        CC.Dispose()
        CC = Nothing
        CCC.Close()
        CCC.Dispose()
        CCC = Nothing

    End Sub

    ''' <summary>
    ''' count() returns a single row, so the loop runs once and stores the number of non-null
    ''' CustomerMF values whose Field1 equals f.
    ''' </summary>
    Private Sub Fcount(ByVal f As String)
        Dim CC As OleDbCommand
        Dim CCC As OleDbConnection
        Dim DR As OleDbDataReader
        Dim QR As String

        QR = "select count(CustomerMF) from customermaster where Field1=?"
        CCC = New OleDbConnection(strConnAgent)
        If CCC.State = ConnectionState.Closed Then CCC.Open()
        CC = New OleDbCommand(QR, CCC)
        CC.Parameters.AddWithValue("?", If(f, ""))

        DR = CC.ExecuteReader

        While DR.Read
            TotalMem = DR.Item(0)

        End While

        CC.Dispose()
        CC = Nothing
        CCC.Close()
        CCC.Dispose()
        CCC = Nothing
    End Sub
    ''' <summary>
    ''' Counts distinct CustomerMF values by reading each returned row and incrementing NN, then
    ''' stores the total in TotalPol.
    ''' </summary>
    Private Sub Pcount(ByVal f As String)
        Dim NN As Integer
        Dim CC As OleDbCommand
        Dim CCC As OleDbConnection
        Dim DR As OleDbDataReader
        Dim QR As String

        NN = 0
        QR = "select distinct CustomerMF from customermaster where Field1=?"
        CCC = New OleDbConnection(strConnAgent)
        If CCC.State = ConnectionState.Closed Then CCC.Open()
        CC = New OleDbCommand(QR, CCC)
        CC.Parameters.AddWithValue("?", If(f, ""))

        DR = CC.ExecuteReader

        While DR.Read
            NN = NN + 1


        End While

        CC.Dispose()
        CC = Nothing
        CCC.Close()
        CCC.Dispose()
        CCC = Nothing

        TotalPol = NN
    End Sub
    ''' <summary>
    ''' Fills the PM fields from the policy with this PolCode. When several rows match, the last one
    ''' read wins.
    ''' </summary>
    Private Sub DatailsFromPolicyMaster(ByVal PID As String)
        Dim PMCMD As OleDbCommand
        Dim PMCCC As OleDbConnection
        Dim PMDR As OleDbDataReader
        Dim PMQuery As String
        Dim STT As String

        PMQuery = "select * from NewPolicyMaster where PolCode=?"
        PMCCC = New OleDbConnection(strConnAgent)
        If PMCCC.State = ConnectionState.Closed Then PMCCC.Open()
        PMCMD = New OleDbCommand(PMQuery, PMCCC)
        PMCMD.Parameters.AddWithValue("?", If(PID, ""))

        PMDR = PMCMD.ExecuteReader

        While PMDR.Read

            STT = PMDR![StatusCode]
            If STT = "3" Then STT = "INFORCED"
            If STT = "2" Then STT = "LAPSED"
            If STT = "1" Then STT = "Closed"

            PMStatus = STT
            PMPolicyNo = PMDR![PolicyNumber]
            PMPlanTermPPT = PMDR![PlanCode] & "/" & PMDR.Item("Term") & "/" & PMDR.Item("PPT")

            PMDOC = PMDR.Item("DOC")
            PMFUP = PMDR.Item("FUP")
            PMSA = PMDR.Item("SumAssured")
            ' Only the first character of Mode is kept, so a value such as "Yearly" is stored as
            ' "Y".
            PMMODE = Mid(PMDR.Item("Mode"), 1, 1)

        End While

        PMCMD.Dispose()
        PMCMD = Nothing
        PMCCC.Close()
        PMCCC.Dispose()
        PMCCC = Nothing

    End Sub
    ''' <summary>
    ''' Moves D3's current row by offset i, for example -1 for up and +1 for down. The row is
    ''' removed and reinserted at r + i. If that insert fails, it goes back at r and the rethrown
    ''' error is swallowed by the outer Catch. For example, with r = 0 and i = -1, Insert(-1) fails
    ''' and the row stays first.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            Dim r, c As Integer
            If D3.SelectedCells.Count > 0 Then
                r = D3.CurrentCell.RowIndex
                c = D3.CurrentCell.ColumnIndex
                Dim currentRow As DataGridViewRow = D3.CurrentRow
                D3.Rows.Remove(currentRow)
                Try
                    D3.Rows.Insert(r + i, currentRow)
                Catch
                    D3.Rows.Insert(r, currentRow)
                    Throw
                End Try
                ' The current cell follows the moved row and keeps the same column.
                D3.CurrentCell = D3(c, r + i)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Puts the value CountNextValue returns for NewCompanyMaster into TextBox8 before any check. A
    ''' code that already exists stops the save, and BuildCompanyMaster then checks that the name is
    ''' unique.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        TextBox8.Text = CountNextValue("NewCompanyMaster")
        If ComName.Text = "" Then
            MsgBox("Please Enter Company Name", MsgBoxStyle.Critical, strCompany)
            Exit Sub
        End If

        If CheckCode() = 1 Then
            MsgBox("Record Already Saved", MsgBoxStyle.Critical, strCompany)
            Exit Sub
        End If

        BuildCompanyMaster()
    End Sub
    ''' <summary>
    ''' Returns 1 when any NewCompanyMaster row has exactly this ComName and 0 otherwise. The count
    ''' query always yields one row, which is read as text and converted back to Integer.
    ''' </summary>
    Private Function CheckName()
        Dim OuT As Integer = 0
        Dim HEAD As OleDbCommand
        Dim HEADC As New OleDbConnection(strConnAgent)
        Dim HEADQ As String
        Dim HEADQCount As Integer
        Dim HEADDR As OleDbDataReader

        If HEADC.State = ConnectionState.Closed Then HEADC.Open()

        HEADQ = "select count(*) from NewCompanyMaster where ComName=?"
        HEAD = New OleDbCommand(HEADQ, HEADC)
        HEAD.Parameters.AddWithValue("?", Me.ComName.Text)
        HEADDR = HEAD.ExecuteReader

        If HEADDR.Read Then
            If HEADDR.HasRows Then
                HEADQCount = "" & HEADDR.Item(0)
                If HEADQCount = 0 Then
                    OuT = 0
                Else
                    OuT = 1
                End If

            End If
        End If

        HEADDR.Close()
        HEADDR = Nothing
        HEAD.Dispose()
        HEAD = Nothing
        HEADC.Close()
        HEADC.Dispose()
        HEADC = Nothing

        Return OuT
    End Function

    ''' <summary>
    ''' Same count pattern as CheckName, but keyed on the code in TextBox8: 1 means the code exists
    ''' and 0 means it does not. Button1, Button10 and Button11 each branch on this value.
    ''' </summary>
    Private Function CheckCode()
        Dim OuT As Integer = 0
        Dim HEAD As OleDbCommand
        Dim HEADC As New OleDbConnection(strConnAgent)
        Dim HEADQ As String
        Dim HEADQCount As Integer
        Dim HEADDR As OleDbDataReader

        If HEADC.State = ConnectionState.Closed Then HEADC.Open()

        HEADQ = "select count(*) from NewCompanyMaster where ComCode=?"
        HEAD = New OleDbCommand(HEADQ, HEADC)
        HEAD.Parameters.AddWithValue("?", Me.TextBox8.Text)
        HEADDR = HEAD.ExecuteReader

        If HEADDR.Read Then
            If HEADDR.HasRows Then
                HEADQCount = "" & HEADDR.Item(0)
                If HEADQCount = 0 Then
                    OuT = 0
                Else
                    OuT = 1
                End If

            End If
        End If

        HEADDR.Close()
        HEADDR = Nothing
        HEAD.Dispose()
        HEAD = Nothing
        HEADC.Close()
        HEADC.Dispose()
        HEADC = Nothing

        Return OuT
    End Function
    ''' <summary>
    ''' Inserts the company only when CheckName finds the name free. The ten parameters are added in
    ''' the same order as the column list.
    ''' </summary>
    Private Sub BuildCompanyMaster()
        Dim CC As OleDbCommand
        Dim CCC As OleDbConnection

        Dim QL As String

        If CheckName() = 1 Then
            MsgBox("Sorry, the Name that you are looking for is taken.", MsgBoxStyle.Critical, strCompany)
            Exit Sub
        End If

        QL = "insert into NewCompanyMaster (ComCode, ComName, ComAdd1, ComAdd2, ComAdd3, ComPIN, ComConPersionName, ComConPersionMob, ComLand, ComEmail)values("

        QL = QL & "?,?,?,?,?,?,?,?,?,?)"


        CCC = New OleDbConnection(strConnAgent)
        If CCC.State = ConnectionState.Closed Then CCC.Open()

        CC = New OleDbCommand(QL, CCC)
        CC.Parameters.AddWithValue("?", TextBox8.Text)
        CC.Parameters.AddWithValue("?", ComName.Text)
        CC.Parameters.AddWithValue("?", TextBox1.Text)
        CC.Parameters.AddWithValue("?", TextBox2.Text)
        CC.Parameters.AddWithValue("?", TextBox3.Text)
        CC.Parameters.AddWithValue("?", TextBox4.Text)
        CC.Parameters.AddWithValue("?", TextBox5.Text)
        CC.Parameters.AddWithValue("?", TextBox6.Text)
        CC.Parameters.AddWithValue("?", TextBox7.Text)
        CC.Parameters.AddWithValue("?", TextBox9.Text)
        CC.ExecuteNonQuery()
        CC.Dispose()
        CC = Nothing

        CCC.Close()
        CCC.Dispose()
        CCC = Nothing

        MsgBox("Record Saved...", MsgBoxStyle.Information, strCompany)

        ' Compynames keeps the saved name after clearAll empties the edit boxes.
        Compynames = ComName.Text

        Me.Label7.Text = ""
        clearAll()

    End Sub

    ''' <summary>
    ''' Rewrites every field of the company whose code is in TextBox8; the code itself is never
    ''' changed. The name is stored uppercased. The nine SET values come first and ComCode is bound
    ''' last, to match the placeholder order.
    ''' </summary>
    Private Sub UpdateCompanyMaster()
        Dim CC As OleDbCommand
        Dim CCC As OleDbConnection
        Dim QC As String

        QC = "update NewCompanyMaster set " & _
               "ComName=?, " & _
               "ComAdd1 =?, " & _
               "ComAdd2 =?, " & _
               "ComAdd3 =?, " & _
               "ComPIN =?, " & _
               "ComConPersionName =?, " & _
               "ComConPersionMob =?, " & _
               "ComLand =?, " & _
               "ComEmail =?" & _
               " where ComCode =?"

        CCC = New OleDbConnection(strConnAgent)
        If CCC.State = ConnectionState.Closed Then CCC.Open()

        CC = New OleDbCommand(QC, CCC)
        CC.Parameters.AddWithValue("?", UCase(ComName.Text))
        CC.Parameters.AddWithValue("?", TextBox1.Text)
        CC.Parameters.AddWithValue("?", TextBox2.Text)
        CC.Parameters.AddWithValue("?", TextBox3.Text)
        CC.Parameters.AddWithValue("?", TextBox4.Text)
        CC.Parameters.AddWithValue("?", TextBox5.Text)
        CC.Parameters.AddWithValue("?", TextBox6.Text)
        CC.Parameters.AddWithValue("?", TextBox7.Text)
        CC.Parameters.AddWithValue("?", TextBox9.Text)
        CC.Parameters.AddWithValue("?", TextBox8.Text)
        CC.ExecuteNonQuery()
        CCC.Close()
        CCC.Dispose()
        CCC = Nothing
        CC = Nothing

        Compynames = ComName.Text
        MsgBox("Record updated...", MsgBoxStyle.Information, strCompany)
        Me.Label7.Text = ""
    End Sub

    ''' <summary>
    ''' Makes Label7 blink while it shows the availability message. times runs 1, 2, 3, 4 and then
    ''' resets to 0, so the label is hidden on one tick in four: about 0.5 s off and 1.5 s on once
    ''' the 500 ms interval applies.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Interval = 500
        times = times + 1
        If Label7.Text = "Congratulations, The Name  you've chosen is available." Then
            If times < 2 Then
                Label7.Visible = False
            Else
                Label7.Visible = True
            End If
        Else

        End If
        If times = 4 Then times = 0
    End Sub

    ''' <summary>
    ''' Update requires a name and a code that CheckCode finds in NewCompanyMaster.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If ComName.Text = "" Then
            MsgBox("Please Enter Company Name", MsgBoxStyle.Critical, strCompany)
            Exit Sub
        End If

        If CheckCode() = 0 Then
            MsgBox("Please Save Record First", MsgBoxStyle.Critical, strCompany)
            Exit Sub
        End If

        UpdateCompanyMaster()
        clearAll()
    End Sub

    Private Sub ComName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComName.KeyUp
        ComName.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        TextBox1.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub TextBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp
        TextBox2.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp
        TextBox3.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' The address and contact boxes are forced to uppercase, while TextBox9 is forced to
    ''' lowercase.
    ''' </summary>
    Private Sub TextBox9_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyUp
        TextBox9.CharacterCasing = CharacterCasing.Lower
    End Sub

    Private Sub TextBox7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyUp
        TextBox7.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' Accepts only backspace (8) and the digits 0 to 9 (48 to 57); marking any other key as
    ''' Handled discards it. TextBox6 and TextBox7 use the same rule.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        TextBox5.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Panel3 and lists every company in ClosePol. The grid is cleared first so that GI,
    ''' which starts at 0, matches the index of each row just added.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ClosePol.Rows.Clear()
        Panel3.Visible = True
        Dim GI As Integer
        Dim PMCMD As OleDbCommand
        Dim PMCCC As OleDbConnection
        Dim PMDR As OleDbDataReader
        Dim PMQuery As String

        GI = 0

        PMQuery = "select * from NewCompanyMaster"
        PMCCC = New OleDbConnection(strConnAgent)
        If PMCCC.State = ConnectionState.Closed Then PMCCC.Open()
        PMCMD = New OleDbCommand(PMQuery, PMCCC)

        PMDR = PMCMD.ExecuteReader

        While PMDR.Read
            ClosePol.Rows.Add()
            ClosePol.Rows(GI).Cells(0).Value = PMDR![ComCode]
            ClosePol.Rows(GI).Cells(1).Value = PMDR![ComName]
            ClosePol.Rows(GI).Cells(2).Value = PMDR![ComAdd1]
            ClosePol.Rows(GI).Cells(3).Value = PMDR![ComAdd2]
            ClosePol.Rows(GI).Cells(4).Value = PMDR![ComAdd3]
            ClosePol.Rows(GI).Cells(5).Value = PMDR![ComPIN]
            ClosePol.Rows(GI).Cells(6).Value = PMDR![ComConPersionName]
            ClosePol.Rows(GI).Cells(7).Value = PMDR![ComConPersionMob]
            ClosePol.Rows(GI).Cells(8).Value = PMDR![ComLand]
            ClosePol.Rows(GI).Cells(9).Value = PMDR![ComEmail]
            GI = GI + 1


        End While

        PMCMD.Dispose()
        PMCMD = Nothing
        PMCCC.Close()
        PMCCC.Dispose()
        PMCCC = Nothing

    End Sub

    ''' <summary>
    ''' Picking a company hides the list, takes its code from column 0 of the clicked row, and loads
    ''' both its details and its linked policies.
    ''' </summary>
    Private Sub ClosePol_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ClosePol.CellClick
        Panel3.Visible = False
        DR1 = ClosePol.CurrentCell.RowIndex
        Dim sdf As String
        sdf = ClosePol.Item(0, DR1).Value
        Fcode = sdf
        AllDetails(Fcode)
        ComAllPol(Fcode)
    End Sub
    ''' <summary>
    ''' Empties only the ten edit boxes; the grids and Compynames are left as they are.
    ''' </summary>
    Private Sub clearAll()

        TextBox8.Text = ""
        ComName.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox9.Text = ""
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Panel3.Visible = False
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged

    End Sub

    Private Sub txtPolName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPolName.TextChanged

    End Sub

    Private Sub ClosePol_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ClosePol.CellContentClick

    End Sub

    ''' <summary>
    ''' Runs the same prefix search as txtPolName_KeyUp with the current text, but clears D2's rows
    ''' first. Button4 calls it after saving so the company codes shown in D2 are current.
    ''' </summary>
    Private Sub ShowAllDetails()

        Dim QS As String
        Dim CUN As OleDbConnection
        Dim CUSCMD As OleDbCommand
        Dim RDS As OleDbDataReader
        Dim I As Integer
        Dim M As Integer
        Dim ACode As String
        Dim LL As Integer
        Dim SearchText As String

        D2.Rows.Clear()
        D2.RowCount = 1
        DR2 = 0
        M = 0
        LL = 0

        Dim RowNo As Integer

        I = 0
        RowNo = 0
        For I = 1 To 7
            For RowNo = 0 To D2.RowCount - 1
                D2.Rows(RowNo).Cells(I).Value = ""
            Next
        Next

        M = txtPolName.Text.Length
        QS = ""

        If IsNumeric(txtPolName.Text) = False Then
            QS = "select * from NewPolicyMaster where (StatusCode='2' or StatusCode='3') and ucase(mid(CusName,1," & M & "))=?"
            SearchText = UCase(txtPolName.Text)
        Else

            QS = "select * from NewPolicyMaster where (StatusCode='2' or StatusCode='3') and mid(PolicyNumber,1," & M & ")=?"
            SearchText = txtPolName.Text
        End If

        CUN = New OleDbConnection(strConnAgent)
        If CUN.State = ConnectionState.Closed Then CUN.Open()
        CUSCMD = New OleDbCommand(QS, CUN)
        CUSCMD.Parameters.AddWithValue("?", SearchText)
        RDS = CUSCMD.ExecuteReader
        While RDS.Read
            Dim Sta As String
            Sta = RDS![StatusCode]
            If Sta = "3" Then Sta = "INFORCED"
            If Sta = "2" Then Sta = "LAPSED"
            If Sta = "1" Then Sta = "Closed"

            D2.Item(1, DR2).Value = RDS![PolicyNumber]

            ACode = RDS![CusCompanyCode]
            If ACode = "CO0" Then ACode = ""
            D2.Item(2, DR2).Value = "" & ACode

            D2.Item(3, DR2).Value = RDS![CusName]
            D2.Item(4, DR2).Value = RDS![PlanCode] & "/" & RDS.Item("Term") & "/" & RDS.Item("PPT")
            D2.Item(5, DR2).Value = CStr(RDS.Item("DOC"))
            D2.Item(6, DR2).Value = CStr(RDS.Item("FUP"))
            D2.Item(7, DR2).Value = RDS.Item("SumAssured")
            D2.Item(8, DR2).Value = CStr(RDS.Item("Mode"))
            D2.Item(9, DR2).Value = Sta
            DR2 = DR2 + 1
            D2.RowCount = D2.RowCount + 1
        End While
        RDS.Close()
        RDS = Nothing
        CUSCMD.Dispose()
        CUSCMD = Nothing
        CUN.Close()
        CUN.Dispose()
        CUN = Nothing
        D2.Rows.RemoveAt(D2.Rows.Count - 1)

    End Sub
End Class
