' Loads one agency's policies from the NewPolicyMaster table into two grids, opens a row in an
' edit panel with its saved page image, and writes edited values back. Picking an agency code
' fills txtAgency from AgencyMaster. The refresh buttons then call filldgv1newone, which reads
' that agency's rows in commencement-date order. Double-clicking a row copies its cells into
' Panel2 and remembers its index in DataGried_1_Index; Button5 derives a maturity date, saves
' through DataUpdateInDataBase, reloads the grids and scrolls back. ShowImages crops fixed strips
' from a policy's saved jpg and pastes them onto PolBaseImage, which PolBaseImage_Click resets
' from PictureBox1.
Imports System.IO

Imports System.IO.Path

Imports System.Data
Imports System.Data.OleDb

Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Drawing
Imports System.Windows.Forms.DataGridView

Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Threading.Thread
Imports Perfect_Agent_Plus.PerFectNew.Module11
Imports Perfect_Agent_Plus.PerFectNew.Module12

Imports System.Text
Imports System.Net.Http


Partial Public Class NOPU_O
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row index of the last double-clicked DataGridView1 row, kept so Button5 can scroll back to
    ''' it after the grids are rebuilt.
    ''' </summary>
    Public DataGried_1_Index As Integer

    Friend WithEvents CaptchaPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Shows the working image; ShowImages pastes onto a copy of it, and resetting assigns
    ''' PictureBox1's image object back to it.
    ''' </summary>
    Friend WithEvents PolBaseImage As System.Windows.Forms.PictureBox
    Friend WithEvents WebBrowser3 As System.Windows.Forms.WebBrowser
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Updates an existing policy only; when FindIfPolicyMasterExists returns False nothing is
    ''' written, not even the progress step's row. The customer name is saved to NewCustomarMaster
    ''' through the policy's PolCode before the policy row itself is updated.
    ''' </summary>
    Private Sub DataUpdateInDataBase(ByVal POLICY As String, ByVal CusName As String, ByVal DOMDATE As String, ByVal Term As String, ByVal PPT As String, ByVal Premiums As String, ByVal FUPs As String, ByVal PolStatus As String, ByVal BranchCode As String)
        PB01.Visible = True
        PB01.PerformStep()
        ' The bar advances once per call and returns to 0 when it reaches 100, so over many rows
        ' it cycles instead of sticking at full.
        If PB01.Value = 100 Then PB01.Value = 0
        If FindIfPolicyMasterExists(POLICY) = True Then
            '''''''' update old policy into database table NewPolicyMaster
            Dim PolCode As String = FindPolCode(POLICY)
            ' Proper-casing lowers the relation markers, so they are restored: "RAM S/O SHYAM"
            ' becomes "Ram S/o Shyam", then "Ram S/O Shyam".
            CusName = StrConv(CusName, vbProperCase)
            CusName = Replace(CusName, "S/o", "S/O")
            CusName = Replace(CusName, "W/o", "W/O")
            CusName = Replace(CusName, "D/o", "D/O")
            CusNameUpdate(PolCode, CusName)
            ' Only an empty string or a single space counts as blank here; other whitespace is
            ' written unchanged.
            If Term = "" Or Term = " " Then Term = "0"
            If PPT = "" Or PPT = " " Then PPT = "0"
            If Premiums = "" Or Premiums = " " Then Premiums = "0"
            Dim QueryUpdate As String = ""
            ' "XXXXX" means keep the stored branch, so that query has no BranchCode column and one
            ' placeholder fewer.
            If BranchCode = "XXXXX" Then
                QueryUpdate = "update NewPolicyMaster set CusName=?, DOM=?, Term=?, PPT=?, Premium=?, PremiumTax=?, FUP=?, StatusCode=?, NewStatusCode=? Where PolicyNumber=? "
            Else
                QueryUpdate = "update NewPolicyMaster set CusName=?, DOM=?, Term=?, PPT=?, Premium=?, PremiumTax=?, FUP=?, StatusCode=?, NewStatusCode=?, BranchCode=? Where PolicyNumber=? "
            End If
            Dim con As New OleDbConnection(strConnAgent)
            ' Finally closes the connection even when the update throws; the exception still
            ' reaches the caller.
            Try
            If con.State = ConnectionState.Closed Then con.Open()
            Dim cmd As New OleDbCommand(QueryUpdate, con)
            ' OleDb binds "?" placeholders by position, not by these names, so the Add calls must
            ' follow the column order of the chosen query.
            cmd.Parameters.AddWithValue("@CusName", CusName)
            cmd.Parameters.AddWithValue("@DOM", DOMDATE)
            cmd.Parameters.AddWithValue("@Term", Term)
            cmd.Parameters.AddWithValue("@PPT", PPT)
            cmd.Parameters.AddWithValue("@Premium", Premiums)
            ' The premium value fills both Premium and PremiumTax, and the status below fills both
            ' StatusCode and NewStatusCode.
            cmd.Parameters.AddWithValue("@PremiumTax", Premiums)
            cmd.Parameters.AddWithValue("@FUP", FUPs)
            cmd.Parameters.AddWithValue("@StatusCode", PolStatus)
            cmd.Parameters.AddWithValue("@NewStatusCode", PolStatus)
            ' Added only for the query that has a BranchCode placeholder, which sits just before
            ' PolicyNumber.
            If BranchCode <> "XXXXX" Then cmd.Parameters.AddWithValue("@BranchCode", BranchCode)
            cmd.Parameters.AddWithValue("@PolicyNumber", POLICY)
            cmd.ExecuteNonQuery()
            Finally
            con.Close()
            con.Dispose()
            End Try
            con = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Sets CusName on every NewCustomarMaster row with this PolCode. It has no Try block, so the
    ''' connection stays open if the update throws.
    ''' </summary>
    Private Sub CusNameUpdate(ByVal PolCode As String, ByVal CusName As String)
        Dim QueryUpdate As String = ""
        QueryUpdate = "update NewCustomarMaster set CusName=? Where PolCode=? "
        Dim con As New OleDbConnection(strConnAgent)
        If con.State = ConnectionState.Closed Then con.Open()
        Dim cmd As New OleDbCommand(QueryUpdate, con)
        cmd.Parameters.AddWithValue("@CusName", CusName)
        cmd.Parameters.AddWithValue("@PolCode", PolCode)
        cmd.ExecuteNonQuery()
        con.Close()
        con.Dispose()
        con = Nothing
    End Sub

    ''' <summary>
    ''' Reads every matching row and keeps the PolCode of the last one; with no match it returns "".
    ''' Concatenating with "" turns a DBNull column into an empty string.
    ''' </summary>
    Private Function FindPolCode(ByVal POLICY As String) As String
        Dim PolCode As String = ""
        Dim QueryString As String = "select * from NewPolicyMaster where PolicyNumber=?"
        Dim con As New OleDbConnection(strConnAgent)
        If con.State = ConnectionState.Open Then con.Close()
        con.Open()
        Dim cmd As New OleDbCommand(QueryString, con)
        cmd.Parameters.AddWithValue("@PolicyNumber", POLICY)
        Dim drr As OleDbDataReader = cmd.ExecuteReader()
        Do While drr.Read()
            PolCode = "" & drr("PolCode")
        Loop
        con.Close()
        Return PolCode
    End Function

    ''' <summary>
    ''' Returns True when at least one NewPolicyMaster row has this exact policy number.
    ''' </summary>
    Private Function FindIfPolicyMasterExists(ByVal xpolicyNumber As String) As Boolean
        Dim DbCommandObj As OleDbCommand
        Dim ReturnString As String = "select PolicyNumber from NewPolicyMaster where PolicyNumber=?"
        Dim Connectionobj As New OleDbConnection(strConnAgent)
        If Connectionobj.State = ConnectionState.Closed Then Connectionobj.Open()
        DbCommandObj = New OleDbCommand(ReturnString, Connectionobj)
        DbCommandObj.Parameters.AddWithValue("@PolicyNumber", xpolicyNumber)
        Dim DataReaderObj As OleDbDataReader = DbCommandObj.ExecuteReader()
        DataReaderObj.Read()
        If DataReaderObj.HasRows = False Then
            FindIfPolicyMasterExists = False
        Else
            FindIfPolicyMasterExists = True
        End If
        DbCommandObj.Dispose()
        DbCommandObj = Nothing
        Connectionobj.Close()
        Connectionobj.Dispose()
        Connectionobj = Nothing
    End Function

    ''' <summary>
    ''' Returns True when the text contains "payment" or one of several listed near-spellings.
    ''' Contains is case-sensitive, so "Payment" matches none of them.
    ''' </summary>
    Private Function FindTerm(ByVal ocrText As String) As Boolean
        Dim termvalue As Boolean = False
        If (ocrText.Contains("pa’nient") Or _
           ocrText.Contains("pa’,cnent") Or _
           ocrText.Contains("pa’nent") Or _
           ocrText.Contains("pa’nient") Or _
           ocrText.Contains("pa’yrnent") Or _
           ocrText.Contains("payment") Or _
           ocrText.Contains("pa\Knent") Or _
           ocrText.Contains("payaient")) Then
            termvalue = True
        End If
        Return termvalue
    End Function

    Private Sub hhh9(ByVal ocrText As String)
        If (ocrText.Contains("payable") Or _
           ocrText.Contains("payable") Or _
           ocrText.Contains("pabIe") Or _
           ocrText.Contains("pa’sble") Or _
           ocrText.Contains("pa’sbIe") Or _
           ocrText.Contains("pa’abIe") Or _
           ocrText.Contains("pble") Or _
           ocrText.Contains("pawble") Or _
           ocrText.Contains("pa’able") Or _
           ocrText.Contains("pable") Or _
           ocrText.Contains("pasble") Or _
           ocrText.Contains("pasbIe") Or _
           ocrText.Contains(".pawble") Or _
           ocrText.Contains("iLbIe") Or _
           ocrText.Contains("bIe") Or _
           ocrText.Contains("?pbIe") Or _
           ocrText.Contains("pbIe") Or _
           ocrText.Contains(".ObIe") Or _
           ocrText.Contains("pawble") Or _
           ocrText.Contains("ObIe")) Then
        End If
    End Sub

    Private Sub hhh90(ByVal ocrText As String)
        If (ocrText.Contains("transaction") Or _
           ocrText.Contains("transaction")) Then
        End If
    End Sub

    ''' <summary>
    ''' Cancels every new-window request from MyWB, so no separate browser window opens.
    ''' </summary>
    Private Sub MyWB_NewWindow(sender As Object, e As CancelEventArgs) Handles MyWB.NewWindow
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Blocks the popup, but a target URL containing "jsessionid" is loaded into StatusWB so the
    ''' page still shows inside this form.
    ''' </summary>
    Private Sub MyWB_NewWindowExtended(sender As Object, e As MyWebBrowser.WebBrowserNewWindowExtendedEventArgs) Handles MyWB.NewWindowExtended
        e.Cancel = True
        Dim url$ = e.Url
        If url.Contains("jsessionid") Then StatusWB.Navigate(url)
    End Sub

    ''' <summary>
    ''' Hides PictureBox4 once StatusWB has loaded a document.
    ''' </summary>
    Private Sub StatusWB_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles StatusWB.DocumentCompleted
        PictureBox4.Visible = False
    End Sub

    Private Sub NOPU_O_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Assigning to the WithEvents field attaches the NewWindow handlers to this new browser
        ' instance.
        MyWB = New MyWebBrowser()

        MyWB.ScriptErrorsSuppressed = True
        WebBrowser1.ScriptErrorsSuppressed = True
        WebBrowser2.ScriptErrorsSuppressed = True
        WebBrowser3.ScriptErrorsSuppressed = True
        StatusWB.ScriptErrorsSuppressed = True
        ' Default date range as dd/MM/yyyy text.
        DateStart.Text = "01/01/1950"
        DateEnd.Text = "31/12/2020"
        ' With no agencies the combo is left unfilled, so no selection event can start a lookup.
        If CountAgency() = 0 Then Exit Sub
        FillAgeents(GDComboAgencyCode)
    End Sub

    ''' <summary>
    ''' Fills txtAgency with AgencyMF and AgentPass with AgencyNameTitle for the chosen code. With
    ''' no matching row both boxes keep their previous text, and filldgv1newone later queries by
    ''' that txtAgency value.
    ''' </summary>
    Private Sub GDComboAgencyCode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        Dim Connectionobj As New OleDbConnection(m.strConnAgent)
        If Connectionobj.State = ConnectionState.Closed Then Connectionobj.Open()
        Dim DbCommandObj As OleDbCommand = New OleDbCommand("select AgencyMF,AgencyNameTitle from AgencyMaster where AgencyCode=?", Connectionobj)
        DbCommandObj.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim DrNew As OleDbDataReader = DbCommandObj.ExecuteReader()
        DrNew.Read()
        If DrNew.HasRows = True Then
            txtAgency.Text = "" & DrNew("AgencyMF")
            AgentPass.Text = "" & DrNew("AgencyNameTitle")
        End If
        DrNew.Close()
        DrNew = Nothing
        DbCommandObj.Dispose()
        DbCommandObj = Nothing
        Connectionobj.Close()
        Connectionobj.Dispose()
        Connectionobj = Nothing
        If txtAgency.TextLength = 0 Or AgentPass.TextLength = 0 Then Exit Sub
    End Sub

    ''''''''''''''''''''''''''For Captcha

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Refresh path: hides the panel, resets the base image and reloads both grids for the
        ' current agency.
        Call StopStatus()
        CaptchaPanel.Visible = False
        PolBaseImage.Image = PictureBox1.Image
        Call filldgv1newone()
        PB01.Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds both grids from scratch for the agency in txtAgency, numbering rows from 1 in read
    ''' order.
    ''' </summary>
    Sub filldgv1newone()
        Dim values(40) As String
        Dim i As Integer
        i = 1
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
        ' DOC is stored as dd/mm/yyyy text, so the sort key rebuilds it as yyyymmdd: "15/08/2001"
        ' gives "20010815", which sorts by date as a string.
        Dim QueryString As String = "select * from NewPolicyMaster where AgencyCode=? order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        Dim Connection As New OleDbConnection(strConnAgent)
        If Connection.State = ConnectionState.Open Then Connection.Close()
        Connection.Open()
        Dim Dbcommand As New OleDbCommand(QueryString, Connection)
        Dbcommand.Parameters.AddWithValue("@AgencyCode", txtAgency.Text)
        Dim DRR As OleDbDataReader = Dbcommand.ExecuteReader
        Do While DRR.Read()
            PB01.Visible = True
            PB01.PerformStep()
            If PB01.Value = 100 Then PB01.Value = 0
            values(0) = "" & i
            values(1) = "" & DRR("PolicyNumber")
            values(2) = "" & DRR("CusName")
            values(3) = "" & DRR("DOC")
            values(4) = "" & DRR("DOM")
            values(5) = "" & DRR("SumAssured")
            values(6) = "" & DRR("PlanCode")
            values(7) = "" & DRR("Term")
            values(8) = "" & DRR("PPT")
            values(9) = "" & DRR("Premium")
            values(10) = "" & DRR("Mode")
            values(11) = "" & DRR("FUP")

            values(12) = "" & DRR("NewStatusCode")
            values(13) = "" & DRR("AgencyCode")
            i += 1
            ' DataGridView2 takes a different layout: a "PC" serial, a fixed "FA0", FUP moved
            ' before plan, premium repeated, many blank cells and a closing "007".
            DataGridView2.Rows.Add("PC" & values(0), values(1), "FA0", values(2), values(3), values(4), values(11), values(6), values(5), values(7), values(8), values(10), values(9), values(9), "", "", values(13) _
                                  , values(12), "", "", "", "", "", "" _
                                  , "", "", "", "", "", "" _
                                  , "", "", "", "", "", "", "007")
            ' DataGridView1 cell order is relied on by index elsewhere: 1 policy, 2 name, 3 DOC, 4
            ' DOM, 6 plan, 7 term, 8 PPT, 9 premium, 10 mode, 11 FUP, 12 status.
            DataGridView1.Rows.Add(values(0), values(1), values(2), values(3), values(4), values(5), values(6), values(7), values(8), values(9), values(10), values(11), values(12), values(13))
        Loop
        Connection.Close()
        PB01.Visible = False
        If DataGridView1.Rows.Count < 1 Then MsgBox("Data Not Found...", MsgBoxStyle.Critical, "Perfect")
    End Sub

    ''' <summary>
    ''' Copies the rectangle at (int1, int2) sized int3 by int4 into a new bitmap of that size; (85,
    ''' 2, 300, 11) gives a 300 by 11 strip starting 85 pixels in. The caller owns and must dispose
    ''' the result.
    ''' </summary>
    Private Function ImagePartCopy(ByVal copypage As Bitmap, ByVal int1 As Integer, ByVal int2 As Integer, ByVal int3 As Integer, ByVal int4 As Integer) As System.Drawing.Bitmap
        Dim newbmp As New Bitmap(int3, int4)
        Using g As Graphics = Graphics.FromImage(newbmp)
            Dim src As New Rectangle(int1, int2, int3, int4)
            Dim dest As New Rectangle(0, 0, int3, int4)
            g.DrawImage(copypage, dest, src, GraphicsUnit.Pixel)
        End Using
        Return newbmp
    End Function

    ''' <summary>
    ''' Returns a new bitmap the size of firstpage with cutImage drawn at (int1, int2) at its own
    ''' size. Both inputs are copied first, so neither is altered.
    ''' </summary>
    Private Function ImagePartPaste(ByVal firstpage As Bitmap, ByVal cutImage As Bitmap, ByVal int1 As Integer, ByVal int2 As Integer) As System.Drawing.Bitmap
        Dim mainImage As Bitmap = New Bitmap(firstpage)
        Dim cutimage2 As Bitmap = New Bitmap(cutImage)
        Dim bmpnewone As New Bitmap(mainImage.Width, mainImage.Height)
        Dim g As Graphics = Graphics.FromImage(bmpnewone)
        g.DrawImage(mainImage, 0, 0, mainImage.Width, mainImage.Height)
        g.DrawImage(cutimage2, int1, int2, cutimage2.Width, cutimage2.Height)
        g.Dispose()
        mainImage.Dispose()
        cutimage2.Dispose()
        Return bmpnewone
    End Function

    ''' <summary>
    ''' Saves every DataGridView1 row back to the database with the cell indexes listed in
    ''' filldgv1newone.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs)
        CaptchaPanel.Visible = False
        PolBaseImage.Image = PictureBox1.Image
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            Dim PolicyNumber As String = DataGridView1.Rows(i).Cells(1).Value
            Dim CusName As String = DataGridView1.Rows(i).Cells(2).Value
            Dim DOMDATE As String = DataGridView1.Rows(i).Cells(4).Value
            Dim Term As String = DataGridView1.Rows(i).Cells(7).Value
            Dim PPT As String = DataGridView1.Rows(i).Cells(8).Value
            Dim Premiums As String = DataGridView1.Rows(i).Cells(9).Value
            Dim FUPs As String = DataGridView1.Rows(i).Cells(11).Value
            Dim PolStatus As String = DataGridView1.Rows(i).Cells(12).Value
            ' The grid holds no branch, so "XXXXX" keeps each row's stored branch.
            Dim BranchCode As String = "XXXXX"
            DataUpdateInDataBase(PolicyNumber, CusName, DOMDATE, Term, PPT, Premiums, FUPs, PolStatus, BranchCode)
        Next i
        PB01.Visible = False
        MsgBox("Process Completed...!")
    End Sub

    ''' <summary>
    ''' On Error Resume Next makes any failing statement be skipped silently, so a bad cell or
    ''' unreadable image leaves the panel partly filled. The row comes from CurrentCell rather than
    ''' the event arguments.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        On Error Resume Next
        Dim index As Integer = Me.DataGridView1.CurrentCell.RowIndex
        DataGried_1_Index = index
        Panel2.Visible = True
        txtPolicyNo.Text = DataGridView1.Item(1, index).Value
        txtPolicyName.Text = DataGridView1.Item(2, index).Value
        txtPolicyTerm.Text = DataGridView1.Item(7, index).Value
        txtPolicyPPT.Text = DataGridView1.Item(8, index).Value
        txtPolicyPremium.Text = DataGridView1.Item(9, index).Value
        txtPolicyFUP.Text = DataGridView1.Item(11, index).Value
        textPolicyMode.Text = DataGridView1.Item(10, index).Value
        txtPolicyDOC.Text = DataGridView1.Item(3, index).Value
        txtPolicyPlan.Text = DataGridView1.Item(6, index).Value
        If txtPolicyNo.Text = "" Then Exit Sub
        Dim TopX(5) As String
        ' Images are looked up as StartupPath\Policy Images (<agency>)\<policy>.jpg.
        TopX(0) = Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\"
        TopX(1) = txtPolicyNo.Text
        TopX(2) = ".jpg"
        Dim FilePath As String = String.Concat(TopX)
        If System.IO.File.Exists(FilePath) = True Then
            Dim X(5) As String
            X(0) = Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\"
            X(1) = txtPolicyNo.Text
            X(2) = ".jpg"
            Dim Filename As String = String.Concat(X)
            ' Image.FromFile keeps the file locked while the image lives, so the previous image is
            ' disposed only after it has been replaced.
            Dim img As Image = Image.FromFile(Filename)
            Dim oldImg As Image = PictureBox6.Image
            PictureBox6.Image = img
            If oldImg IsNot Nothing Then oldImg.Dispose()
        Else
            ' Without a saved image the box is cleared to white.
            PictureBox6.Image = Nothing
            PictureBox6.BackColor = Color.White
            PictureBox6.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Saves the panel's edits. The date typed in the DOC box is advanced by the term, or by PPT
    ''' for plans "149" and "815", and the result is stored as DOM, with status "3" and the branch
    ''' left unchanged.
    ''' </summary>
    Private Sub Button5_Click_1(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim PolicyNumber As String = txtPolicyNo.Text
        Dim CusName As String = txtPolicyName.Text
        Dim Term As String = txtPolicyTerm.Text
        Dim PPT As String = txtPolicyPPT.Text
        Dim Premiums As String = txtPolicyPremium.Text
        Dim FUPs As String = txtPolicyFUP.Text

        Dim DOMDATE As String = txtPolicyDOC.Text
        Dim Plan As String = txtPolicyPlan.Text

        Term = NOPU.NumOnly(Term)
        PPT = NOPU.NumOnly(PPT)
        Premiums = NOPU.NumOnly(Premiums)
        If Term = "" Then Term = "0"
        If PPT = "" Then PPT = "0"
        If Premiums = "" Then Premiums = "0"
        ' FUP must have at least 8 characters once slashes are removed: "1/2/2020" leaves
        ' "122020", only 6, so it becomes "00/00/0000".
        Dim chklengfup As Integer = Replace(FUPs, "/", "").Length
        If chklengfup < 8 Then FUPs = "00/00/0000"
        Dim STAGE1, STAGE2 As String
        STAGE1 = Term
        If Plan = "149" Or Plan = "815" Then
            STAGE1 = PPT
        End If
        ' Keeps "dd/mm/" and adds years to the year: DOC "15/08/2001" with term "20" gives
        ' "15/08/2021". A non-numeric year or term makes Convert.ToInt32 throw here.
        STAGE2 = Mid(DOMDATE, 1, 6) & System.Convert.ToString(Convert.ToInt32(Mid(DOMDATE, 7, 4)) + Convert.ToInt32(STAGE1))
        ''''''''''''' update data
        DataUpdateInDataBase(PolicyNumber, CusName, STAGE2, Term, PPT, Premiums, FUPs, "3", "XXXXX")
        ' After saving, the grids are reloaded so they show the stored values.
        Call StopStatus()
        CaptchaPanel.Visible = False
        PolBaseImage.Image = PictureBox1.Image
        Call filldgv1newone()
        PB01.Visible = False
        ' Scrolls back to the edited row; this relies on the reload returning rows in the same
        ' order, and throws if the index is beyond the new row count.
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGried_1_Index
        Panel2.Visible = False
    End Sub

    Private Sub Button6_Click_1(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Panel2.Visible = False
    End Sub

    ''' <summary>
    ''' If the policy's jpg exists, five fixed strips are cropped from it (policy number, sum
    ''' assured, term, name, DOC) and pasted left to right along y = 22 of a copy of the current
    ''' base image. Each paste builds on the previous result, and PolBaseImage must already hold an
    ''' image.
    ''' </summary>
    Private Sub ShowImages(ByVal PolNo As String)

        Dim PolForm09 As String = ""
        Dim Find09 As Boolean = False

        Dim TopX9(5) As String
        TopX9(0) = Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\"
        TopX9(1) = PolNo
        TopX9(2) = ".jpg"
        Dim FilePath As String = String.Concat(TopX9)
        If System.IO.File.Exists(FilePath) = True Then
            Dim X(5) As String
            X(0) = Application.StartupPath & "\Policy Images (" & txtAgency.Text & ")\"
            X(1) = PolNo
            X(2) = ".jpg"
            PolForm09 = String.Concat(X)
            Find09 = True
        End If
        If Find09 = True Then

            Dim img1 As System.Drawing.Image = Image.FromFile(PolForm09)

            ' Working from a copy leaves the displayed image untouched until the finished result
            ' is assigned.
            Dim img2 As Bitmap = New Bitmap(PolBaseImage.Image)

            Dim bpic2 As Bitmap = New Bitmap(img1) ' Top Page 

            '' Printing Policy Number
            Dim PolicySet As Bitmap = ImagePartCopy(bpic2, 85, 2, 300, 11) ' Printing Of Policy Number
            '' End Printing Policy Number

            '' Printing SA And Term And PPT
            '' Term And PPT Set Top
            Dim PolicySA As Bitmap = ImagePartCopy(bpic2, 2, 102, 22, 11)
            Dim PolicyTerm As Bitmap = ImagePartCopy(bpic2, 174, 102, 19, 11)
            '' End Printing Of SA And Term And PPT
            '' Printing Name And MODE
            Dim PolicyName As Bitmap = ImagePartCopy(bpic2, 3, 122, 155, 11)
            '' Printing DOC or Issue date
            Dim PolicyDOC As Bitmap = ImagePartCopy(bpic2, 3, 142, 78, 11)
            ' The source images are released once every strip is cropped, which also drops
            ' FromFile's lock on the jpg.
            bpic2.Dispose()
            img1.Dispose()
            Dim oneBitmap As Bitmap = ImagePartPaste(img2, PolicySet, 112, 22)
            Dim oneBitmap2 As Bitmap = ImagePartPaste(oneBitmap, PolicySA, 533, 22)
            Dim oneBitmap3 As Bitmap = ImagePartPaste(oneBitmap2, PolicyTerm, 583, 22)
            Dim oneBitmap4 As Bitmap = ImagePartPaste(oneBitmap3, PolicyName, 632, 22)
            Dim oneBitmap5 As Bitmap = ImagePartPaste(oneBitmap4, PolicyDOC, 790, 22)
            ' Only the last bitmap stays alive because the picture box now displays it; the strips
            ' and intermediate bitmaps are disposed.
            PolBaseImage.Image = oneBitmap5
            img2.Dispose()
            PolicySet.Dispose()
            PolicySA.Dispose()
            PolicyTerm.Dispose()
            PolicyName.Dispose()
            PolicyDOC.Dispose()
            oneBitmap.Dispose()
            oneBitmap2.Dispose()
            oneBitmap3.Dispose()
            oneBitmap4.Dispose()
        End If
    End Sub

    Private Sub PolBaseImage_Click(sender As System.Object, e As System.EventArgs) Handles PolBaseImage.Click
        ' Clicking drops any pasted strips by pointing back at PictureBox1's image object.
        PolBaseImage.Image = PictureBox1.Image
    End Sub

    Private Sub txtAgency_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        PolBaseImage.Image = PictureBox1.Image
    End Sub

End Class
