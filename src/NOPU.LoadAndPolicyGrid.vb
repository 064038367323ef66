Imports Perfect_Agent_Plus.X
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports Perfect_Agent_Plus.PerFectNew
Imports Perfect_Agent_Plus.PerFectNew.UIDAI

Partial Public Class NOPU
    Inherits System.Windows.Forms.Form

    Public DataGried_1_Index As Integer
    Public Shared TempWeb As WebBrowser
    Public Shared xMPIN, xUKey, xMatID, xMPINMob, xAgtdob As String

    Friend WithEvents DateEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents CaptchaPanel As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents DateStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents PolBaseImage As System.Windows.Forms.PictureBox
    Friend WithEvents WebBrowser3 As System.Windows.Forms.WebBrowser

    Private Function FindPolCode(ByVal POLICY As String) As String
        Dim CN As OleDbConnection
        Dim DR As OleDbDataReader
        Dim Str As String

        FindPolCode = ""

        Str = "select * from NewPolicyMaster where PolicyNumber=?"

        CN = New OleDbConnection(strConnAgent) 'For MASTER.MDB FILE CONNECTION

        If CN.State = ConnectionState.Open Then CN.Close()
        CN.Open()

        Dim CMD As New OleDbCommand(Str, CN)
        CMD.Parameters.AddWithValue("?", POLICY)
        DR = CMD.ExecuteReader

        While DR.Read
            FindPolCode = FindPolCode & DR.Item("PolCode")
        End While
        CN.Close()
    End Function
    Private Function FindIfPolicyMasterExists(ByVal xpolicyNumber As String) As Boolean
        Dim SqlStr As String = "select PolicyNumber from NewPolicyMaster where PolicyNumber=?"
        Dim Dr As OleDbDataReader
        Dim SqlConn As OleDbConnection = New OleDbConnection(strConnAgent)
        If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
        Dim SqlCommand As OleDbCommand = New OleDbCommand(SqlStr, SqlConn)
        SqlCommand.Parameters.AddWithValue("?", xpolicyNumber)
        Dr = SqlCommand.ExecuteReader
        Dr.Read()
        If Not Dr.HasRows Then
            FindIfPolicyMasterExists = False
        Else
            FindIfPolicyMasterExists = True
        End If
        SqlCommand.Dispose()
        SqlCommand = Nothing
        SqlConn.Close()
        SqlConn.Dispose()
        SqlConn = Nothing
    End Function
    Private Function FindTerm(ByVal a As String) As Boolean
        FindTerm = False
        If a.Contains("pa’nient") Or a.Contains("pa’,cnent") Or a.Contains("pa’nent") Or a.Contains("pa’nient") Or a.Contains("pa’yrnent") Or a.Contains("payment") Or a.Contains("pa\Knent") Or a.Contains("payaient") Then FindTerm = True
    End Function
    Private Sub hhh9(ByVal a As String)
        If a.Contains("payable") Or a.Contains("payable") Or a.Contains("pabIe") Or a.Contains("pa’sble") Or a.Contains("pa’sbIe") Or a.Contains("pa’abIe") Or a.Contains("pble") Or a.Contains("pawble") Or a.Contains("pa’able") Or a.Contains("pable") Or a.Contains("pasble") Or a.Contains("pasbIe") Or a.Contains(".pawble") Or a.Contains("iLbIe") Or a.Contains("bIe") Or a.Contains("?pbIe") Or a.Contains("pbIe") Or a.Contains(".ObIe") Or a.Contains("pawble") Or a.Contains("ObIe") Then
        End If
    End Sub
    Private Sub hhh90(ByVal a As String)
        If a.Contains("transaction") Or a.Contains("transaction") Then
        End If
    End Sub
    Private Sub MyWB_NewWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyWB.NewWindow
        e.Cancel = True
    End Sub
    Private Sub MyWB_NewWindowExtended(ByVal sender As Object, ByVal e As MyWebBrowser.WebBrowserNewWindowExtendedEventArgs) Handles MyWB.NewWindowExtended
        e.Cancel = True
        Dim newUrl As String = e.Url
        If newUrl.Contains("jsessionid") Then
            StatusWB.Navigate(newUrl)
        End If
    End Sub
    Private Sub StatusWB_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles StatusWB.DocumentCompleted
        PictureBox4.Visible = False
    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PortalStandIn.Start()
        Net.ServicePointManager.Expect100Continue = True
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls
        Dim Data, Data1, Data2 As String
        MyWB = New MyWebBrowser
        MyWB.ScriptErrorsSuppressed = True
        WebBrowser1.ScriptErrorsSuppressed = True
        WebBrowser2.ScriptErrorsSuppressed = True
        WebBrowser3.ScriptErrorsSuppressed = True
        StatusWB.ScriptErrorsSuppressed = True
        DateStart.Text = "01/01/1950"
        DateEnd.Text = "31/12/2020"

        If CountAgency() = 0 Then
        Else
            FillAgeents(GDComboAgencyCode)
        End If

        Data = NG.RB6.Text & NG.RB7.Text & NG.RB8.Text & NG.RB9.Text & NG.RB10.Text
        Dim rrr1 As String = NG.RBMain.Text
        Data1 = rrr1.Replace("AAAAAAAAAA", Data)
        TempWeb = New WebBrowser
        TempWeb.ScriptErrorsSuppressed = True
        TempWeb.DocumentText = Data1

        Call waitplease(TempWeb)
    End Sub
    Private Sub GDComboAgencyCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        Dim SqlCommand As OleDbCommand
        Dim SqlConn As OleDbConnection = New OleDbConnection(m.strConnAgent)
        Dim dr As OleDbDataReader

        If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()

        SqlCommand = New OleDbCommand("select AgencyMF,AgencyNameTitle,mpin,ukeynew,deviceid,mobmpin,agtdob from AgencyMaster where AgencyCode=?", SqlConn)
        SqlCommand.Parameters.AddWithValue("?", GDComboAgencyCode.Text)
        dr = SqlCommand.ExecuteReader
        dr.Read()
        If dr.HasRows() Then
            X.accesstoken = ""
            txtAgency.Text = "" & dr.Item("AgencyMF")
            AgentPass.Text = "" & dr.Item("AgencyNameTitle")
            xMPIN = "" & dr.Item("mpin")
            xUKey = "" & dr.Item("ukeynew")
            xMatID = "" & dr.Item("deviceid")
            xMPINMob = "" & dr.Item("mobmpin")
            xAgtdob = "" & dr.Item("agtdob")
        End If
        dr.Close()
        dr = Nothing
        SqlCommand.Dispose()
        SqlCommand = Nothing
        SqlConn.Close()
        SqlConn.Dispose()
        SqlConn = Nothing
        If txtAgency.TextLength <> 0 And AgentPass.TextLength <> 0 Then

        Else

        End If
        Call StopStatus()
        CaptchaPanel.Visible = False
        PolBaseImage.Image = PictureBox1.Image
        filldgv1newone()
        PB01.Visible = False

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call StopStatus()
        CaptchaPanel.Visible = False
        PolBaseImage.Image = PictureBox1.Image
        filldgv1newone()
        PB01.Visible = False
    End Sub
    Sub filldgv1newone()
        Dim MData(40) As String
        Dim Sr As Integer
        Dim Str As String
        Dim CN As OleDbConnection
        Dim DR As OleDbDataReader

        Sr = 1

        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()

        Str = "select * from NewPolicyMaster where AgencyCode=? order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        CN = New OleDbConnection(strConnAgent)
        If CN.State = ConnectionState.Open Then CN.Close()
        CN.Open()

        Dim CMD As New OleDbCommand(Str, CN)
        CMD.Parameters.AddWithValue("?", GDComboAgencyCode.Text)
        DR = CMD.ExecuteReader

        While DR.Read

            PB01.Visible = True
            PB01.PerformStep()
            If PB01.Value = 100 Then
                PB01.Value = 0
            End If

            MData(0) = Sr
            MData(1) = "" & DR.Item("PolicyNumber")
            MData(2) = "" & DR.Item("CusName")
            MData(3) = "" & DR.Item("DOC")
            MData(4) = "" & DR.Item("DOM")
            MData(5) = "" & DR.Item("SumAssured")
            MData(6) = "" & DR.Item("PlanCode")
            MData(7) = "" & DR.Item("Term")
            MData(8) = "" & DR.Item("PPT")
            MData(9) = "" & DR.Item("Premium")
            MData(10) = "" & DR.Item("Mode")
            MData(11) = "" & DR.Item("FUP")
            MData(12) = "" & DR.Item("NewStatusCode")
            MData(13) = "" & DR.Item("AgencyCode")
            MData(14) = "" & DR.Item("PremiumTax")
            MData(15) = "" & DR.Item("FullAddress")

            Sr = Sr + 1

            Me.DataGridView2.Rows.Add("PC" & MData(0), MData(1), "FA0", MData(2), MData(3), MData(4), MData(11), MData(6), MData(5), MData(7), MData(8), MData(10), MData(9), MData(9), "", "", MData(13), MData(12), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "007")

            Me.DataGridView1.Rows.Add(MData(0), MData(1), MData(2), MData(3), MData(4), MData(5), MData(6), MData(7), MData(8), MData(9), MData(10), MData(11), MData(12), MData(13), MData(14), MData(15))


        End While

        CN.Close()

        PB01.Visible = False
        If DataGridView1.Rows.Count < 1 Then MsgBox("Data Not Found...", MsgBoxStyle.Critical, "Perfect")
    End Sub
    '!<><><><><>ImagePartFunctions<><><><><><><><><><><><><><><><><><>!
    Private Function ImagePartCopy(copypage As Bitmap, int1 As Integer, int2 As Integer, int3 As Integer, int4 As Integer) As Bitmap
        Dim copyImage As New Bitmap(int3, int4)
        Using g As Graphics = Graphics.FromImage(copyImage)
            Dim source As New Rectangle(int1, int2, int3, int4)
            Dim dest As New Rectangle(0, 0, int3, int4)
            g.DrawImage(copypage, dest, source, GraphicsUnit.Pixel)
        End Using
        Return copyImage
    End Function
    Private Function ImagePartPaste(firstpage As Bitmap, cutImage As Bitmap, int1 As Integer, int2 As Integer) As Bitmap
        Dim copypageImage As New Bitmap(CType(firstpage, Image))
        Dim pasteImage As New Bitmap(CType(cutImage, Image))
        Dim finalImage As New Bitmap(copypageImage.Width, copypageImage.Height)
        Dim g As Graphics = Graphics.FromImage(finalImage)
        g.DrawImage(copypageImage, 0, 0, copypageImage.Width, copypageImage.Height)
        g.DrawImage(pasteImage, int1, int2, pasteImage.Width, pasteImage.Height)
        g.Dispose()
        copypageImage.Dispose()
        pasteImage.Dispose()
        Return finalImage
    End Function
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        On Error Resume Next
        Dim xRow As Integer
        xRow = DataGridView1.CurrentCell.RowIndex
        DataGried_1_Index = xRow
        Panel2.Visible = True
        txtPolicyNo.Text = DataGridView1.Item(1, xRow).Value
        txtPolicyName.Text = DataGridView1.Item(2, xRow).Value
        txtPolicyTerm.Text = DataGridView1.Item(7, xRow).Value
        txtPolicyPPT.Text = DataGridView1.Item(8, xRow).Value
        txtPolicyPremium.Text = DataGridView1.Item(9, xRow).Value
        txtPolicyFUP.Text = DataGridView1.Item(11, xRow).Value
        textPolicyMode.Text = DataGridView1.Item(10, xRow).Value
        txtPolicyDOC.Text = DataGridView1.Item(3, xRow).Value
        txtPolicyPlan.Text = DataGridView1.Item(6, xRow).Value

        If txtPolicyNo.Text = "" Then
            Exit Sub
        End If
        Dim Img As System.Drawing.Image
        Dim Pic_Path As String

        If File.Exists(Application.StartupPath + "\Policy Images (" + txtAgency.Text + ")\" + txtPolicyNo.Text + ".jpg") Then

            Pic_Path = Application.StartupPath + "\Policy Images (" + txtAgency.Text + ")\" + txtPolicyNo.Text + ".jpg"

            Img = System.Drawing.Image.FromFile(Pic_Path.Replace("\"c, Path.DirectorySeparatorChar))
            Dim oldImg As Image = PictureBox6.Image
            PictureBox6.Image = Img
            If oldImg IsNot Nothing Then oldImg.Dispose()
        Else
            PictureBox6.Image = Nothing
            PictureBox6.BackColor = Color.White
            PictureBox6.Invalidate()
        End If
    End Sub

    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click


        Dim xPolicyNo As String = txtPolicyNo.Text
        Dim xPolicyName As String = txtPolicyName.Text

        Dim xPolicyTerm As String = txtPolicyTerm.Text
        Dim xPolicyPPT, xPolicyPremium, xPremiumTaxFrom, xFUP As String
        xPolicyPPT = txtPolicyPPT.Text
        xPolicyPremium = txtPolicyPremium.Text
        xFUP = txtPolicyFUP.Text
        xPremiumTaxFrom = txtPolicyDOC.Text
        Dim xPlanCode = txtPolicyPlan.Text
        xPolicyTerm = NumOnly(xPolicyTerm)
        xPolicyPPT = NumOnly(xPolicyPPT)
        xPolicyPremium = NumOnly(xPolicyPremium)
        If xPolicyTerm = "" Then xPolicyTerm = "0"
        If xPolicyPPT = "" Then xPolicyPPT = "0"
        If xPolicyPremium = "" Then xPolicyPremium = "0"

        Dim xlfup As Integer = Replace(xFUP, "/", "", 1, -1).Length
        If xlfup < 8 Then xFUP = "00/00/0000"


        Dim xPTval, xPolicyDOM As String
        xPTval = xPolicyTerm
        If xPlanCode = "149" Or xPlanCode = "815" Then
            xPTval = xPolicyPPT
        End If
        xPolicyDOM = Mid(xPremiumTaxFrom, 1, 6) & Convert.ToString(Convert.ToInt32(Mid(xPremiumTaxFrom, 7, 4)) + Convert.ToInt32(xPTval))
        DataUpdateInDataBase(xPolicyNo, xPolicyName, xPolicyDOM, xPolicyTerm, xPolicyPPT, xPolicyPremium, xFUP, "3", "XXXXX", xPremiumTaxFrom, textPolicyMode.Text, DataGridView1.Item(5, DataGried_1_Index).Value)
        Call StopStatus()
        CaptchaPanel.Visible = False
        PolBaseImage.Image = PictureBox1.Image
        filldgv1newone()
        PB01.Visible = False

        DataGridView1.FirstDisplayedScrollingRowIndex = DataGried_1_Index
        Panel2.Visible = False
    End Sub

    Private Sub Button6_Click_1(sender As Object, e As EventArgs) Handles Button6.Click
        Panel2.Visible = False
    End Sub
    Private Sub ShowImages(ByVal PolNo As String)
        Dim Pic_Path As String = ""
        Dim PolImage As Bitmap
        Dim rtrn As Boolean = False

        If File.Exists(Application.StartupPath + "\Policy Images (" + txtAgency.Text + ")\" + PolNo + ".jpg") Then
            Pic_Path = Application.StartupPath + "\Policy Images (" + txtAgency.Text + ")\" + PolNo + ".jpg"
            rtrn = True
        End If
        If rtrn Then
            Dim image As System.Drawing.Image = System.Drawing.Image.FromFile(Pic_Path)
            Dim firstpage As New Bitmap(PolBaseImage.Image)
            Dim secondpage As New Bitmap(image)
            Dim cpyImage As Bitmap = ImagePartCopy(secondpage, 85, 2, 300, 11)
            Dim cpyImage2 As Bitmap = ImagePartCopy(secondpage, 2, 102, 22, 11)
            Dim cpyImage3 As Bitmap = ImagePartCopy(secondpage, 174, 102, 19, 11)
            Dim cpyImage4 As Bitmap = ImagePartCopy(secondpage, 3, 122, 155, 11)
            Dim cpyImage5 As Bitmap = ImagePartCopy(secondpage, 3, 142, 78, 11)
            secondpage.Dispose()
            image.Dispose()
            Dim paseImage1 As Bitmap = ImagePartPaste(firstpage, cpyImage, 112, 22)
            Dim paseImage2 As Bitmap = ImagePartPaste(paseImage1, cpyImage2, 533, 22)
            Dim paseImage3 As Bitmap = ImagePartPaste(paseImage2, cpyImage3, 583, 22)
            Dim paseImage4 As Bitmap = ImagePartPaste(paseImage3, cpyImage4, 632, 22)
            Dim paseImage5 As Bitmap = ImagePartPaste(paseImage4, cpyImage5, 790, 22)
            PolBaseImage.Image = paseImage5
            firstpage.Dispose()
            cpyImage.Dispose()
            cpyImage2.Dispose()
            cpyImage3.Dispose()
            cpyImage4.Dispose()
            cpyImage5.Dispose()
            paseImage1.Dispose()
            paseImage2.Dispose()
            paseImage3.Dispose()
            paseImage4.Dispose()
        End If

    End Sub
    Private Sub PolBaseImage_Click(sender As Object, e As EventArgs) Handles PolBaseImage.Click
        PolBaseImage.Image = PictureBox1.Image
    End Sub
    Private Sub txtAgency_SelectedIndexChanged(sender As Object, e As EventArgs)
        PolBaseImage.Image = PictureBox1.Image
    End Sub
End Class
