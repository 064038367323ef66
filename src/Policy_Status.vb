' Lets a user find insurance policies by customer name or policy-number prefix, pick one, and
' export its status sheet as a PDF. Each keystroke in either search box re-queries NewPolicyMaster
' and refills grid D1. A click on a grid row loads that policy's fields from NewPolicyMaster and
' the customer's contact data from NewCustomarMaster into the shared C_ fields. The Show Status
' button then reads only those fields and the agency row for C_ACode, so nothing is printed until
' a row has been clicked. The page is drawn over a background image, saved under the desktop and
' opened.
Imports System.Data
Imports System.Data.OleDb
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp
Imports System.IO


Public Class Policy_Status
    Dim Reports(50) As String
    ''' <summary>
    ''' Next grid row to fill. Each search handler resets it to 0 and increments it once per row
    ''' read.
    ''' </summary>
    Dim DR As Integer
    Dim CusCode As Integer
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Fires on every key release, so each keystroke reruns the name search from scratch. The
    ''' policy-number box is blanked so only one filter is ever shown. Setting its Text from code
    ''' does not raise KeyUp, so the two handlers cannot trigger each other.
    ''' </summary>
    Private Sub txtName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtName.KeyUp
        txt_PolNo.Text = ""
        txt_PolName.Text = ""
        txtPolNo.Text = ""
        DR = 0
        D1.Rows.Clear()
        ' Rows must exist before D1.Item(…, DR) is written, since AllowUserToAddRows is off. The
        ' grid starts with two rows and gains one per record. For example, 3 matches leave
        ' RowCount at 5, with rows 3 and 4 blank.
        D1.RowCount = 2
        Dim Len As Integer
        Len = txtName.Text.Length
        If txtName.Text <> "" Then

            Dim strSQLMem As String = "select * from NewPolicyMaster where CusName LIKE ?"

            Dim ConnectM As OleDbConnection = New OleDbConnection(u.strConnAgent)

            If ConnectM.State = ConnectionState.Closed Then
                ConnectM.Open()
            End If

            Dim cmdConnectM As OleDbCommand = New OleDbCommand(strSQLMem, ConnectM)
            ' Wrapping the text in % on both sides matches it anywhere in CusName, not just at the
            ' start.
            cmdConnectM.Parameters.AddWithValue("?", "%" & txtName.Text & "%")

            Dim drConnectM As OleDbDataReader = cmdConnectM.ExecuteReader
            Do While (drConnectM.Read())
                D1.Item(0, DR).Value = drConnectM.Item("PolicyNumber")
                D1.Item(1, DR).Value = drConnectM.Item("CusName")
                D1.Item(2, DR).Value = drConnectM.Item("PlanCode")
                D1.Item(3, DR).Value = drConnectM.Item("Term")
                D1.Item(4, DR).Value = drConnectM.Item("PPT")
                D1.Item(5, DR).Value = drConnectM.Item("SumAssured")
                ' Only the first character of Mode is shown in the grid.
                D1.Item(6, DR).Value = Mid(drConnectM.Item("Mode"), 1, 1)
                D1.Item(7, DR).Value = drConnectM.Item("Premium")
                D1.Item(8, DR).Value = drConnectM.Item("FUP")
                D1.Item(9, DR).Value = drConnectM.Item("CusCode")
                D1.Item(10, DR).Value = drConnectM.Item("BranchCode")
                DR = DR + 1
                D1.RowCount = D1.RowCount + 1
            Loop

            drConnectM.Close()
            drConnectM = Nothing
            cmdConnectM.Dispose()
            cmdConnectM = Nothing
            ConnectM.Close()
            ConnectM.Dispose()
            ConnectM = Nothing
        End If
    End Sub

    Private Sub txtPolNo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPolNo.KeyUp
        txt_PolNo.Text = ""
        txt_PolName.Text = ""
        txtName.Text = ""
        DR = 0
        D1.Rows.Clear()
        D1.RowCount = 2
        Dim Len As Integer
        Len = txtPolNo.Text.Length
        If txtPolNo.Text <> "" Then

            ' Prefix match: the first Len characters of PolicyNumber are compared with the typed
            ' text. Typing "123" gives mid(PolicyNumber,1,3)=? and matches "123456". Only the
            ' integer length is spliced into the SQL; the text itself goes in as a parameter.
            Dim strSQLMem As String = "select * from NewPolicyMaster where mid(PolicyNumber,1," & Len & ")=?"

            Dim ConnectM As OleDbConnection = New OleDbConnection(u.strConnAgent)

            If ConnectM.State = ConnectionState.Closed Then
                ConnectM.Open()
            End If

            Dim cmdConnectM As OleDbCommand = New OleDbCommand(strSQLMem, ConnectM)
            cmdConnectM.Parameters.AddWithValue("?", txtPolNo.Text)

            Dim drConnectM As OleDbDataReader = cmdConnectM.ExecuteReader
            Do While (drConnectM.Read())
                D1.Item(0, DR).Value = drConnectM.Item("PolicyNumber")
                D1.Item(1, DR).Value = drConnectM.Item("CusName")
                D1.Item(2, DR).Value = drConnectM.Item("PlanCode")
                D1.Item(3, DR).Value = drConnectM.Item("Term")
                D1.Item(4, DR).Value = drConnectM.Item("PPT")
                D1.Item(5, DR).Value = drConnectM.Item("SumAssured")
                D1.Item(6, DR).Value = Mid(drConnectM.Item("Mode"), 1, 1)
                D1.Item(7, DR).Value = drConnectM.Item("Premium")
                D1.Item(8, DR).Value = drConnectM.Item("FUP")
                D1.Item(9, DR).Value = drConnectM.Item("CusCode")
                D1.Item(10, DR).Value = drConnectM.Item("BranchCode")
                DR = DR + 1
                D1.RowCount = D1.RowCount + 1
            Loop

            drConnectM.Close()
            drConnectM = Nothing
            cmdConnectM.Dispose()
            cmdConnectM = Nothing
            ConnectM.Close()
            ConnectM.Dispose()
            ConnectM = Nothing
        End If
    End Sub
    ''' <summary>
    ''' The three DOB parts are read at character positions 1–2, 4–5 and 7–10, which assumes a
    ''' two-digit, two-digit, four-digit layout with one separator between them. Val turns each part
    ''' into a number spliced into the SQL, and a non-numeric part becomes 0.
    ''' </summary>
    Private Sub UpdatePolicyMasterAlso(ByVal CCpara, ByVal DOB, ByVal DOM)
        Dim strinsertFamilyH As String = "Update NewPolicyMaster set Mid(DOB,1,2)=" & Val(Mid(DOB, 1, 2)) & ""
        strinsertFamilyH = strinsertFamilyH & ", Mid(DOB,4,2)=" & Val(Mid(DOB, 4, 2)) & ""
        strinsertFamilyH = strinsertFamilyH & ", Mid(DOB,7,4)=" & Val(Mid(DOB, 7, 4)) & ""
        strinsertFamilyH = strinsertFamilyH & ", CusName=?"
        strinsertFamilyH = strinsertFamilyH & " where CusCode=?"

        Dim ConnectionFamilyH = New OleDbConnection(u.strConnAgent)
        If ConnectionFamilyH.State = ConnectionState.Closed Then
            ConnectionFamilyH.Open()
        End If

        Dim OleDbCommandFamilyH = New OleDbCommand(strinsertFamilyH, ConnectionFamilyH)
        ' OleDb binds ? parameters by position, not name. This first value fills CusName=? and the
        ' next fills CusCode=?, so the order of these two calls must match the SQL.
        OleDbCommandFamilyH.Parameters.AddWithValue("?", txt_PolNo.Text)
        OleDbCommandFamilyH.Parameters.AddWithValue("?", CCpara & "")
        OleDbCommandFamilyH.ExecuteNonQuery()
        OleDbCommandFamilyH.Dispose()
        OleDbCommandFamilyH = Nothing
        ConnectionFamilyH.Close()
        ConnectionFamilyH.Dispose()
        ConnectionFamilyH = Nothing

    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        StartPro()
    End Sub

    Private Sub btnUseHint_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Shared state from a grid click to the PDF: D1_CellClick, NewPolMaster and NewCusMaster fill
    ''' these fields, and NewPages1 reads them.
    ''' </summary>
    Private C_Name As String, C_Add1 As String, C_Add2 As String, C_Add3 As String
    Private C_PIN As String, C_Mobile As String
    Private C_Phone As String, C_Mail As String, C_PolNum As String, C_Plan As String
    Private C_Term As String, C_PPT As String, C_SA As String, C_Pre As String, C_Mode As String, C_ACode As String
    Private C_DOB As String, C_DOC As String, C_FUP As String, C_DOM As String
    Private C_Branch As String, C_AgeProof As String, C_Nominee As String, C_NomRel As String, C_Status As String

    ''' <summary>
    ''' Every field is reset first, so a customer with no rows in a table prints blanks rather than
    ''' the previous customer's data.
    ''' </summary>
    Private Sub D1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles D1.CellClick
        C_Name = ""
        C_Add1 = ""
        C_Add2 = ""
        C_Add3 = ""
        C_PIN = ""
        C_Mobile = ""
        C_Phone = ""
        C_Mail = ""
        C_PolNum = ""
        C_Plan = ""
        C_Term = ""
        C_PPT = ""
        C_SA = ""
        C_Pre = ""
        C_Mode = ""
        C_ACode = ""
        C_DOB = ""
        C_DOC = ""
        C_FUP = ""
        C_DOM = ""
        C_Branch = ""
        C_AgeProof = ""
        C_Nominee = ""
        C_NomRel = ""
        C_Status = ""
        Dim RR As Integer
        RR = D1.CurrentCell.RowIndex
        Dim CCCC As String
        ' Column 9 holds CusCode and column 0 the policy number, as placed by the search handlers.
        ' A click on a trailing blank row yields empty values.
        CCCC = D1.Item(9, RR).Value
        Dim PNumber As String = D1.Item(0, RR).Value
        Dim PName As String = D1.Item(1, RR).Value

        ' txt_PolNo must be set before NewPolMaster runs, because that method keeps only rows
        ' whose PolicyNumber equals this text.
        txt_PolNo.Text = PNumber
        txt_PolName.Text = PName
        NewPolMaster(CCCC)
        NewCusMaster(CCCC)

    End Sub
    Private Sub NewPolMaster(ByVal CusCode As String)

        Dim strSQLMem As String = "select * from NewPolicyMaster where CusCode=?"

        Dim ConnectM As OleDbConnection = New OleDbConnection(u.strConnAgent)

        If ConnectM.State = ConnectionState.Closed Then
            ConnectM.Open()
        End If

        Dim cmdConnectM As OleDbCommand = New OleDbCommand(strSQLMem, ConnectM)
        cmdConnectM.Parameters.AddWithValue("?", CusCode & "")

        Dim drConnectM As OleDbDataReader = cmdConnectM.ExecuteReader
        ' The query is by customer, not by policy, so rows of the customer's other policies are
        ' skipped and the fields hold the policy picked in the grid.
        Do While (drConnectM.Read())
            If Common.Null(drConnectM.Item("PolicyNumber")) <> txt_PolNo.Text Then Continue Do
            C_Name = Common.Null(drConnectM.Item("CusName"))
            C_PolNum = Common.Null(drConnectM.Item("PolicyNumber"))
            C_Plan = Common.Null(drConnectM.Item("PlanCode"))
            C_Term = Common.Null(drConnectM.Item("Term"))
            C_PPT = Common.Null(drConnectM.Item("PPT"))
            C_SA = Common.Null(drConnectM.Item("SumAssured"))
            ' The PDF premium comes from PremiumTax, while grid column 7 shows Premium. If several
            ' rows match, the last one read wins.
            C_Pre = Common.Null(drConnectM.Item("PremiumTax"))
            C_Mode = Common.Null(drConnectM.Item("Mode"))
            C_ACode = Common.Null(drConnectM.Item("AgencyCode"))
            C_DOC = Common.Null(drConnectM.Item("DOC"))
            C_FUP = Common.Null(drConnectM.Item("FUP"))
            C_DOM = Common.Null(drConnectM.Item("DOM"))
            C_Branch = Common.Null(drConnectM.Item("BranchCode"))
            C_Nominee = Common.Null(drConnectM.Item("Nominee"))
            C_NomRel = Common.Null(drConnectM.Item("NomineeRelationship"))
            C_Status = Common.Null(drConnectM.Item("StatusCode"))

        Loop
        ' Status codes 1, 2 and 3 become text. Any other code, or an empty one, is printed as it
        ' stands.
        If C_Status = "1" Then
            C_Status = "Closed Policy"
        End If
        If C_Status = "3" Then
            C_Status = "Normal Premium Paying Policy"
        End If
        If C_Status = "2" Then
            C_Status = "Lapsed Policy"
        End If
        drConnectM.Close()
        drConnectM = Nothing
        cmdConnectM.Dispose()
        cmdConnectM = Nothing
        ConnectM.Close()
        ConnectM.Dispose()
        ConnectM = Nothing
    End Sub

    ''' <summary>
    ''' Fills the address, contact, DOB and age-proof fields. The customer name itself comes from
    ''' NewPolMaster. With several rows for the code, the last row's values stay.
    ''' </summary>
    Private Sub NewCusMaster(ByVal CusCode As String)
        Dim strSQLMem As String = "select * from NewCustomarMaster where CusCode=?"

        Dim ConnectM As OleDbConnection = New OleDbConnection(u.strConnAgent)

        If ConnectM.State = ConnectionState.Closed Then
            ConnectM.Open()
        End If

        Dim cmdConnectM As OleDbCommand = New OleDbCommand(strSQLMem, ConnectM)
        cmdConnectM.Parameters.AddWithValue("?", CusCode & "")

        Dim drConnectM As OleDbDataReader = cmdConnectM.ExecuteReader
        Do While (drConnectM.Read())
            C_Add1 = Common.Null(drConnectM.Item("CusAdd1"))
            C_Add2 = Common.Null(drConnectM.Item("CusAdd2"))
            C_Add3 = Common.Null(drConnectM.Item("CusAdd3"))
            C_PIN = Common.Null(drConnectM.Item("CusPIN"))
            C_Mobile = Common.Null(drConnectM.Item("CusMob"))
            C_Phone = Common.Null(drConnectM.Item("CusTel"))
            C_Mail = Common.Null(drConnectM.Item("CusEmail"))

            C_DOB = Common.Null(drConnectM.Item("CusDOB"))
            C_AgeProof = Common.Null(drConnectM.Item("AgeProof"))
        Loop

        drConnectM.Close()
        drConnectM = Nothing
        cmdConnectM.Dispose()
        cmdConnectM = Nothing
        ConnectM.Close()
        ConnectM.Dispose()
        ConnectM = Nothing
    End Sub
    Private Sub Delete_ChangeAddressLetter()
        Try
            Dim ConnectionFamilyH = New OleDbConnection(u.strConnAgent)
            If ConnectionFamilyH.State = ConnectionState.Closed Then
                ConnectionFamilyH.Open()
            End If

            ' Removes every row of ChangeAddressLetter. Any exception, including a failed open, is
            ' caught and dropped, so the caller sees no sign of failure.
            Dim OleDbCommandFamilyH = New OleDbCommand("delete from ChangeAddressLetter", ConnectionFamilyH)
            OleDbCommandFamilyH.ExecuteNonQuery()
            OleDbCommandFamilyH.Dispose()
            OleDbCommandFamilyH = Nothing
            ConnectionFamilyH.Close()
            ConnectionFamilyH.Dispose()
            ConnectionFamilyH = Nothing

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Policy_Status_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' With the placeholder new row off, the row count is set only by the search handlers.
        D1.AllowUserToAddRows = False
        D1.RowHeadersVisible = False


    End Sub
    Private Sub StartPro()
        Dim document As PdfDocument = New PdfDocument()
        NewPages1(document)

        ' The stamp is day, month, year, then hour, minute and second, with the hour on the
        ' 12-hour clock. Each 2 becomes 9 and then each 0 becomes 7, so "2020" turns into "9797".
        ' Because 2 and 9 both end up as 9, the name cannot be read back to a unique time.
        Dim PDFFF As String = "PPHR " & Replace(Replace(Date.Now.ToString("ddMMyyyyhhmmss"), "2", "9"), "0", "7")
        Dim PDFFF1 = PDFFF & ".pdf"
        Dim FolderG As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & "Perfect Plan Presentation"
        ' Both branches save to the same path. The first creates the folder beforehand, because
        ' Save needs an existing directory.
        If Not System.IO.Directory.Exists(FolderG) Then
            System.IO.Directory.CreateDirectory(FolderG)
            document.Save(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\Perfect Plan Presentation\" & PDFFF1)
        Else : document.Save(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\Perfect Plan Presentation\" & PDFFF1)
        End If
        ' The saved file is handed to Process.Start to open it.
        Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\Perfect Plan Presentation\" & PDFFF1)
    End Sub
#Region "PDF Generate"
    Dim Arial11 As New XFont("Arial", 11, XFontStyleEx.Bold)
    Dim Arial12 As New XFont("Arial", 12, XFontStyleEx.Bold)
    Dim Arial13 As New XFont("Arial", 13, XFontStyleEx.Bold)
    ''' <summary>
    ''' Draws one A4 page: the background image, the agency block, then the C_ fields at fixed
    ''' points. Each XRect has zero size, so with TopLeft its corner is the text's anchor point.
    ''' </summary>
    Private Sub NewPages1(ByVal document As PdfDocument)
        Dim conn As New OleDbConnection(u.strConnAgent)
        Dim ds1 As New DataSet
        Dim dt1 As New DataTable
        ' Access's & operator joins the four address columns with commas into one Address column.
        ' The five columns then line up with Item(0) to Item(4) below.
        Dim da1 As New OleDbDataAdapter("select  AgencyName, AgencyReligion, AgencyAdd01&','&AgencyStreetCol&','&AgencyCity&','&AgencyPinCode as Address, AgencyMobileNumber, AgencyEmailId from AgencyMaster where AgencyCode=?", conn)
        da1.SelectCommand.Parameters.AddWithValue("?", C_ACode & "")
        ' The connection is never opened here, because Fill opens a closed connection itself and
        ' closes it again afterward.
        da1.Fill(ds1, "AgencyMaster")
        dt1 = ds1.Tables("AgencyMaster")
        Dim page As PdfPage = document.AddPage()
        page.Size = PageSize.A4
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        Dim oFont As New XFont("Verdana", 6.5, XFontStyleEx.Regular)
        Dim oFontB As New XFont("Verdana", 6.5, XFontStyleEx.Bold)
        Dim oFontTi As New XFont("Verdana", 10, XFontStyleEx.Bold)
        Dim oFontTL As New XFont("Verdana", 9, XFontStyleEx.Bold)
        Dim oFontTi9 As New XFont("Verdana", 9, XFontStyleEx.Regular)
        ' The background covers 571 × 718 points from (10, 50), within the A4 page of 595 × 842
        ' points. The text positions below are fixed to this layout.
        gfx.DrawImage(ImageFind("PS"), 10, 50, 571, 718)
        ' Rows(0) needs one agency row for C_ACode; with none, such as when Show Status is pressed
        ' before any policy row is picked, the agency lines are left blank.
        If dt1.Rows.Count > 0 Then
            gfx.DrawString(dt1.Rows(0).Item(0).ToString, oFontTL, XBrushes.Black, New XRect(140, 95, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt1.Rows(0).Item(1).ToString, oFontTL, XBrushes.Black, New XRect(140, 105, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt1.Rows(0).Item(2).ToString, oFontTi9, XBrushes.Black, New XRect(140, 115, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt1.Rows(0).Item(3).ToString, oFontTi9, XBrushes.Black, New XRect(140, 125, 0, 0), XStringFormats.TopLeft)
            gfx.DrawString(dt1.Rows(0).Item(4).ToString, oFontTi9, XBrushes.Black, New XRect(140, 135, 0, 0), XStringFormats.TopLeft)
        End If

        ' The customer block starts at x = 250, one line every 16 points, with the PIN added to
        ' the third address line.
        gfx.DrawString(C_Name, oFontTi9, XBrushes.Black, New XRect(250, 217, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Add1, oFontTi9, XBrushes.Black, New XRect(250, 233, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Add2, oFontTi9, XBrushes.Black, New XRect(250, 249, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Add3 & "  " & C_PIN, oFontTi9, XBrushes.Black, New XRect(250, 265, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Mobile, oFontTi9, XBrushes.Black, New XRect(250, 286, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Phone, oFontTi9, XBrushes.Black, New XRect(250, 302, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Mail, oFontTi9, XBrushes.Black, New XRect(250, 318, 0, 0), XStringFormats.TopLeft)

        ' Policy details sit in two columns (x = 150 and x = 375). Dates sit at x = 210, and
        ' branch, proof and nominee at x = 415.
        gfx.DrawString(C_PolNum, oFontTi9, XBrushes.Black, New XRect(150, 373, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Plan, oFontTi9, XBrushes.Black, New XRect(150, 386, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Term, oFontTi9, XBrushes.Black, New XRect(150, 400, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_PPT, oFontTi9, XBrushes.Black, New XRect(150, 414, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_SA, oFontTi9, XBrushes.Black, New XRect(375, 456, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Pre, oFontTi9, XBrushes.Black, New XRect(375, 471, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Mode, oFontTi9, XBrushes.Black, New XRect(375, 486, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_ACode, oFontTi9, XBrushes.Black, New XRect(375, 501, 0, 0), XStringFormats.TopLeft)

        gfx.DrawString(C_DOB, oFontTi9, XBrushes.Black, New XRect(210, 541, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_DOC, oFontTi9, XBrushes.Black, New XRect(210, 555, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_FUP, oFontTi9, XBrushes.Black, New XRect(210, 570, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_DOM, oFontTi9, XBrushes.Black, New XRect(210, 584, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Branch, oFontTi9, XBrushes.Black, New XRect(415, 627, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_AgeProof, oFontTi9, XBrushes.Black, New XRect(415, 641, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_Nominee, oFontTi9, XBrushes.Black, New XRect(415, 655, 0, 0), XStringFormats.TopLeft)
        gfx.DrawString(C_NomRel, oFontTi9, XBrushes.Black, New XRect(415, 670, 0, 0), XStringFormats.TopLeft)

    End Sub
    ''' <summary>
    ''' Returns Images\Cover\Perfect\&lt;imageName&gt;.jpg from the startup folder when it exists.
    ''' Otherwise it returns a white 800 × 800 image, so DrawImage always gets an image. The blank
    ''' is built on every call, even when the file is found.
    ''' </summary>
    Private Function ImageFind(ByVal imageName As String)
        Dim bmp As System.Drawing.Bitmap
        bmp = New Bitmap(800, 800)

        Dim graphic As System.Drawing.Graphics
        graphic = Graphics.FromImage(bmp)
        graphic.Clear(Color.White)
        ' The Graphics is disposed before conversion; only the bitmap is passed to ToXImage.
        graphic.Dispose()
        Dim image5 As XImage = ToXImage(bmp)
        If Directory.Exists(Application.StartupPath + "\Images\Cover\Perfect\") Then
            If File.Exists(Application.StartupPath + "\Images\Cover\Perfect\" + imageName + ".jpg") Then
                Dim image1 As XImage = XImage.FromFile(Application.StartupPath + "\Images\Cover\Perfect\" + imageName + ".jpg")
                Return image1
            Else
                Return image5
            End If
        Else
            Return image5
        End If
    End Function
#End Region

    ''' <summary>
    ''' Clicks on these labels do nothing.
    ''' </summary>
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub

    ''' <summary>
    ''' Text changes in txtPolNo, including those made from code, do nothing here. The search runs
    ''' only from the KeyUp handler.
    ''' </summary>
    Private Sub txtPolNo_TextChanged(sender As Object, e As EventArgs) Handles txtPolNo.TextChanged

    End Sub
End Class
