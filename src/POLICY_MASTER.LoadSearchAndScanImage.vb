' Handles the policy form's search boxes, its start-up setup, a rider rate lookup and the
' conversion of a scanned policy image into a labelled preview. Three searches fill the DGV_Pol
' grid. Two are prefix matches, one on policy number or customer name and one on customer code.
' The third is a family-code search that gathers policies for each customer in the family through
' helper routines and then fills the grid. Each search opens its own connection from strConnAgent,
' while FindTermRiderRate168 works on the class-level conn and writes its result to TRrate168.
Imports System.Data.OleDb
Partial Public Class POLICY_MASTER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prefix search: i holds the typed length, and Left(column, i) = ? compares the first i
    ''' characters of each row with the whole text. Typing 12 builds Left(PMpolicyNumber,2) with 12
    ''' as the parameter, which matches every policy number starting with 12. Numeric text searches
    ''' policy numbers and anything else searches customer names. An empty box is not numeric, so it
    ''' runs Left(PMcustomername,0) against an empty string and matches each row with a non-null
    ''' name.
    ''' </summary>
    Private Sub txtpolicyNoHunted_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim CommandText2 As String
        Dim Allrecords As DataSet
        Dim conn As OleDbConnection
        Dim i As Integer
        i = 0
        i = txtpolicyNoHunted.Text.Length
        If IsNumeric(txtpolicyNoHunted.Text) = True Then
            ' Only the length is written into the SQL; the text itself goes in as the single
            ' parameter. The & operators join the stored day, month and year fields into one
            ' slash-separated string per date, and plan, term and premium term into the PlanTe
            ' column.
            CommandText2 = "select PMPolicyNumber,PMDOCDD&'/'&PMDOCMM&'/'&PMDOCYYYY as DOC,PMDOCDD&'/'&PMfupMM&'/'&PMFUPYYYY as FUP,PMCustomerName,PMPlanCode&'/'&PMPolicyTerm&'/'&PMPremiumTerm as PlanTe,PMMode,PMSumAssured,PMtotalModalpremium,PMagencyCode from Policymaster where left(PMpolicyNumber," & i & ") = ?"
        Else
            CommandText2 = "select PMPolicyNumber,PMDOCDD&'/'&PMDOCMM&'/'&PMDOCYYYY as DOC,PMDOCDD&'/'&PMfupMM&'/'&PMFUPYYYY as FUP,PMCustomerName,PMPlanCode&'/'&PMPolicyTerm&'/'&PMPremiumTerm as PlanTe,PMMode,PMSumAssured,PMtotalModalpremium,PMagencyCode from Policymaster where left(PMcustomername," & i & ") = ?"
        End If
        conn = New OleDbConnection(strConnAgent)
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        Dim da As New OleDbDataAdapter(CommandText2, conn)
        ' OleDb binds parameters by position to the ?, so this name is not what links the value to
        ' the query.
        da.SelectCommand.Parameters.AddWithValue("@SearchText", txtpolicyNoHunted.Text)
        Allrecords = New DataSet
        da.Fill(Allrecords, "table1")
        ' The header and width settings below address columns by index, so they follow the select
        ' list order, from PMPolicyNumber at 0 to PMagencyCode at 8. Reordering or adding a column
        ' in the query shifts every label.
        DGV_Pol.DataSource = Allrecords.Tables(0)
        'bind datasource to datagridview.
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
        ' Fill has already copied the rows into the table bound to the grid, so the connection and
        ' adapter are no longer needed.
        conn.Close()
        conn.Dispose()
        conn = Nothing
        da.Dispose()
        Allrecords.Dispose()
    End Sub
    Private Sub txtPolTerm_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txtPrmTerm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' When the call returns True the key press is marked handled and the character never
        ' reaches the box.
        e.Handled = u.NumbersOnly(e.KeyChar, txtPrmTerm)
    End Sub
    Private Sub txtSA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = u.NumbersOnly(e.KeyChar, txtSA)
    End Sub
    ''' <summary>
    ''' Prefix search on customer code, built like the policy search: typing four characters
    ''' compares them with Left(PMcustomerCode,4). The select list, and so the column indexes below,
    ''' are the same as there.
    ''' </summary>
    Private Sub txtSrchCusCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSrchCusCode.TextChanged
        Dim CommandText2 As String
        Dim Allrecords As DataSet
        Dim conn As OleDbConnection
        Dim i As Integer
        i = 0
        i = txtSrchCusCode.Text.Length
        If txtSrchCusCode.Text <> "" Then
            If IsNumeric(txtSrchCusCode.Text) <> True Then
                MsgBox("custome Code Should be Numeric", MsgBoxStyle.Information, strCompany)
                ' Clearing the text raises TextChanged again. That second call sees an empty
                ' string and stops at the outer check, so the message appears once and the grid is
                ' left as it was.
                txtSrchCusCode.Text = ""
            Else

                CommandText2 = "select PMPolicyNumber,PMDOCDD&'/'&PMDOCMM&'/'&PMDOCYYYY as DOC,PMDOCDD&'/'&PMfupMM&'/'&PMFUPYYYY as FUP,PMCustomerName,PMPlanCode&'/'&PMPolicyTerm&'/'&PMPremiumTerm as PlanTe,PMMode,PMSumAssured,PMtotalModalpremium,PMagencyCode from Policymaster where left(PMcustomerCode," & i & ") = ?"
                conn = New OleDbConnection(strConnAgent)
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
                conn.Open()
                Dim da As New OleDbDataAdapter(CommandText2, conn)
                da.SelectCommand.Parameters.AddWithValue("@CustomerCode", txtSrchCusCode.Text)
                Allrecords = New DataSet
                da.Fill(Allrecords, "table1")
                DGV_Pol.DataSource = Allrecords.Tables(0)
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
        End If
    End Sub
    ''' <summary>
    ''' Family search: reads every customer code whose customerfamilycode matches and hands each one
    ''' to PutPolicyMastersInCopy. It then shows the collected result with PutPolicyDataInGrid.
    ''' Unlike the other two searches this is an exact match, not a prefix.
    ''' </summary>
    Private Sub txtSrchFamCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSrchFamCode.TextChanged
        Dim i As Integer
        Dim CommandText2 As String
        Dim cmd2 As OleDbCommand
        Dim reader2 As OleDbDataReader

        i = 0
        i = txtSrchFamCode.Text.Length
        If txtSrchFamCode.Text <> "" Then
            ' Runs before the reader loop, so whatever it resets is done before
            ' PutPolicyMastersInCopy is called for the first customer.
            Call EmptyPolicyMasterCopy()
            Dim conn2 As OleDbConnection
            conn2 = New OleDbConnection(strConnAgent)
            If conn2.State = ConnectionState.Closed Then
                conn2.Open()
            End If
            ' Val reads only the leading numeric part, so 007 becomes 7, 12a becomes 12 and text
            ' with no leading digits becomes 0. The resulting number is then compared as a quoted
            ' string.
            CommandText2 = "select customercode from customermaster where customerfamilycode='" & Val(txtSrchFamCode.Text) & "'"
            cmd2 = New OleDbCommand(CommandText2, conn2)
            reader2 = cmd2.ExecuteReader()
            ' Each customercode is passed on while the reader is open, so the connection stays
            ' open until the loop ends.
            While reader2.Read
                Call PutPolicyMastersInCopy(reader2("customercode"))
            End While
            cmd2.Dispose()
            cmd2 = Nothing
            conn2.Close()
            conn2.Dispose()
            conn2 = Nothing
            Call PutPolicyDataInGrid()
        End If
    End Sub

    Private Sub panelbtnExitn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panelbtnExitn.Click
        panelFM.Visible = False
        Button1.Visible = True
    End Sub
    ''' <summary>
    ''' Resets and fills the form's dropdowns, binds the company and agency lists to database tables
    ''' and sets default dates. Most lists are cleared first so their items and indexes come out the
    ''' same each time this runs.
    ''' </summary>
    Private Sub POLICY_MASTER_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        u.InvokedfromPolMaster = False
        Dim year, dd, mm As Integer
        txtNomineeRelationship.Items.Clear()

        txtFUPMM.Items.Clear()
        txtFUPyyyy.Items.Clear()
        txtDOBdd.Items.Clear()
        txtDOBmm.Items.Clear()
        txtDOByyyy.Items.Clear()
        txtDOCdd.Items.Clear()
        txtDOCmm.Items.Clear()
        txtDOCyyyy.Items.Clear()

        txtVDdd.Items.Clear()
        txtVDmm.Items.Clear()
        txtVDyyyy.Items.Clear()

        panelFM.Visible = False
        Button1.Visible = True
        txtNomineeRelationship.Items.Add("")
        txtNomineeRelationship.Items.Add("Husband")
        txtNomineeRelationship.Items.Add("Wife")
        txtNomineeRelationship.Items.Add("Father")
        txtNomineeRelationship.Items.Add("Mother")
        txtNomineeRelationship.Items.Add("Son")
        txtNomineeRelationship.Items.Add("Daughter")
        txtNomineeRelationship.Items.Add("Brother")
        txtNomineeRelationship.Items.Add("Sister")

        txtPMCustomerName.ReadOnly = False
        FILLCOMBO()

        Call FillpolicyGrid()
        Panel2.Visible = False
        ' dd starts at the Integer default of 0, so the loop adds 1 through 31 to each day list.
        ' The month loop below adds 1 through 12 the same way.
        Do While dd < 31
            dd = dd + 1
            txtDOCdd.Items.Add(dd)
            txtDOBdd.Items.Add(dd)
            txtVDdd.Items.Add(dd)
        Loop
        txtVDdd.Text = "1"

        ' Added before the months, so in the FUP month list index 0 holds 0 and index n holds
        ' month n.
        txtFUPMM.Items.Add("0")
        Do While mm < 12
            mm = mm + 1
            txtDOCmm.Items.Add(mm)
            txtDOBmm.Items.Add(mm)
            txtVDmm.Items.Add(mm)
            txtFUPMM.Items.Add(mm)
        Loop
        txtVDmm.Text = "1"

        ' Years are added newest first, and the loop stops after the last year above 1935. The DOC
        ' list below ends at the last year above 1965.
        year = Now.Year
        Do
            txtDOByyyy.Items.Add(year)
            year = year - 1
        Loop While year > 1935

        year = Now.Year
        Do
            txtDOCyyyy.Items.Add(year)
            year = year - 1
        Loop While year > 1965
        ' Runs from 45 years ahead down to 2001, so the default of 2001 set below is the list's
        ' last item.
        year = Now.Year + 45
        Do
            txtVDyyyy.Items.Add(year)
            year = year - 1
        Loop While year > 2000
        txtVDyyyy.Text = "2001"
        txtFUPyyyy.Items.Add("0000")
        ' After the 0000 item, FUP years rise from 25 years back to 9 years ahead, because the
        ' loop ends before the current year plus 10 is added.
        year = Now.Year - 25
        Do
            txtFUPyyyy.Items.Add(year)
            year = year + 1
        Loop While year < Now.Year + 10

        ComboStatusCode.Items.Add("")
        ComboMode.Items.Clear()
        ComboAgeProof.Items.Clear()
        ComboMode.Items.Add("Yearly")
        ComboMode.Items.Add("Half Yearly")
        ComboMode.Items.Add("Quarterly")
        ComboMode.Items.Add("Monthly")
        ComboMode.Items.Add("Monthly - Ord")
        ComboMode.Items.Add("Monthly - SSS")
        ComboMode.Items.Add("Monthly - ECS")
        ComboMode.Items.Add("Single")
        ComboMode.Items.Add("")


        ComboAgeProof.Items.Add("")
        ComboAgeProof.Items.Add("School Cert.")
        ComboAgeProof.Items.Add("Horoscope")
        ComboAgeProof.Items.Add("Elders Decl")
        ComboAgeProof.Items.Add("Self Decl.")
        ComboAgeProof.Items.Add("Municipal BC.")
        ComboAgeProof.Items.Add("Baptismal Cert.")
        ComboAgeProof.Items.Add("Driving Licen.")
        ComboAgeProof.Items.Add("Passport")
        ComboAgeProof.Items.Add("Others")
        ComboAgeProof.Text = ""

        ' Fill opens and closes a closed connection itself, so neither adapter needs an explicit
        ' Open.
        Dim conn2 As New OleDbDataAdapter("SELECT * FROM CompanyNames", New OleDbConnection(strConnAgent))
        Dim dataSet2 As New DataSet()
        conn2.Fill(dataSet2, "Company")

        Dim AllRecordInView2 As DataView = dataSet2.Tables("Company").DefaultView
        ComboCompany.DataSource = AllRecordInView2
        ComboCompany.DisplayMember = "CompanyName"
        Dim conn3 As New OleDbDataAdapter("SELECT * FROM AgencyMaster", strConnAgent)
        Dim dataSet3 As New DataSet()
        conn3.Fill(dataSet3, "AgentName")

        Dim AllRecordInView3 As DataView = dataSet3.Tables("AgentName").DefaultView
        ComboAgencyCode.DataSource = AllRecordInView3
        ComboAgencyCode.DisplayMember = "AgencyCode"

        txtDOCdd.Text = Now.Day
        txtDOCmm.Text = Now.Month
        txtDOCyyyy.Text = Format(Now, "yyyy")

        conn2.Dispose()
        dataSet2.Dispose()
        conn3.Dispose()
        dataSet3.Dispose()
        ' Set after binding, because binding selects the first row and would replace any earlier
        ' text.
        ComboCompany.Text = "LIC"
    End Sub

    ''' <summary>
    ''' Looks up one rate in RidersRateNew by age, term and premium paying term and stores it in
    ''' TRrate168, or 0 when no row matches. With age 30, term 20 and ppt 15 the query ends term=20
    ''' and premterm=15. With term 20 and ppt 20 it ends term=20 and premterm=100.
    ''' </summary>
    Private Sub FindTermRiderRate168(ByVal age As Object, ByVal Polterm As Object, ByVal ppt As Object)
        Dim CommandText3 As String
        Dim cmd3 As OleDbCommand
        Dim reader3 As OleDbDataReader
        ' Val turns each argument into a number before it goes into the text, so a non-numeric
        ' value becomes 0 in the query.
        If Polterm <> ppt Then
            CommandText3 = "select rate from RidersRateNew where age =" & Val(age) & " and "
            CommandText3 = CommandText3 & " term=" & Val(Polterm) & " and premterm=" & Val(ppt)
        Else
            CommandText3 = "select rate from RidersRateNew where age =" & Val(age) & " and "
            CommandText3 = CommandText3 & " term=" & Val(Polterm) & " and premterm=100"
        End If

        ' Uses the class-level conn, which must hold a connection when this is called. It is
        ' closed, disposed and set to Nothing at the end, so a later caller has to assign it
        ' again.
        cmd3 = New OleDbCommand(CommandText3, conn)
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If

        reader3 = cmd3.ExecuteReader()
        ' Only the first row is used. HasRows decides whether the rate column is read, so an empty
        ' result gives 0.
        reader3.Read()

        If reader3.HasRows Then
            TRrate168 = reader3("rate")
        Else
            TRrate168 = 0
        End If
        cmd3.Dispose()
        cmd3 = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing

    End Sub
    ''' <summary>
    ''' Turns a scanned policy TIF into a labelled preview. The scan is scaled onto a fixed canvas,
    ''' reduced to pure black and white, and cut into strips at fixed positions. The strips are
    ''' stacked beside text labels in a 300 by 100 bitmap that becomes PictureBox2's image. If the
    ''' file is missing nothing is drawn and the picture box keeps its current image.
    ''' </summary>
    Private Sub soldavik(ByVal imageName As String)
        Dim x1 As Integer
        Dim y1 As Integer

        Dim redvalue As Integer
        Dim greenvalue As Integer
        Dim bluevalue As Integer
        Dim originalcolor As Color
        Dim newcolor As Color
        If System.IO.File.Exists(Application.StartupPath & "\Images\My Policy\" & imageName & ".tif") = True Then
            ' A bitmap loaded from a path keeps the file locked until it is disposed, which is why
            ' myImage is disposed as soon as it has been drawn.
            Dim myImage As New System.Drawing.Bitmap(Application.StartupPath & "\Images\My Policy\" & imageName & ".tif")
            Dim MyImageColorBlack As New System.Drawing.Bitmap(334, 384)
            Dim newGraph7 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(MyImageColorBlack)
            Using (newGraph7)
                ' The 412 by 412 square at the top left of the scan is drawn into 334 by 384,
                ' scaling width by 334/412 and height by 384/412.
                Dim imageRectangle As New Rectangle(0, 0, 412, 412)
                Dim cropRectangle As New Rectangle(0, 0, 334, 384)
                newGraph7.DrawImage(myImage, cropRectangle, imageRectangle, GraphicsUnit.Pixel)
            End Using
            myImage.Dispose()

            Dim bmpb As Bitmap = MyImageColorBlack
            For x1 = 0 To bmpb.Width - 1
                For y1 = 0 To bmpb.Height - 1
                    originalcolor = bmpb.GetPixel(x1, y1)
                    redvalue = originalcolor.R         ' reads 0 - 255
                    greenvalue = originalcolor.G       ' reads 0 - 255
                    bluevalue = originalcolor.B        ' reads 0 - 255

                    ' Assigning the Double quotient to an Integer rounds to even, so a pixel turns
                    ' black only when R+G+B is 507 or less. For example, 507/8 = 63.375 rounds to
                    ' 63, which is below 63.75, while 508/8 = 63.5 rounds to 64 and turns white.
                    Dim sumOfColors As Integer = (redvalue + greenvalue + bluevalue) / 8
                    If (sumOfColors < (255 / 4)) Then
                        newcolor = Color.Black
                        bmpb.SetPixel(x1, y1, newcolor)

                        bmpb.SetPixel(x1, y1, newcolor)
                    Else
                        newcolor = Color.White
                        bmpb.SetPixel(x1, y1, newcolor)

                        bmpb.SetPixel(x1, y1, newcolor)
                    End If
                Next
            Next
            Dim MyImageT As New System.Drawing.Bitmap(18, 18)
            Dim newGraph As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(MyImageT)
            newGraph.Clear(Color.White)
            Dim RotatedImage1 As New System.Drawing.Bitmap(18, 18)
            Using newGraphR1 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(RotatedImage1)
                ' Each crop copies a rectangle of the black and white image at its own size,
                ' without scaling, into the top left of its strip.
                Dim cropRectangle1 As New Rectangle(2, 80, 18, 18)
                Dim imageRectangle1 As New Rectangle(0, 0, 18, 18)
                newGraphR1.DrawImage(bmpb, imageRectangle1, cropRectangle1, GraphicsUnit.Pixel)
            End Using
            newGraph.DrawImage(RotatedImage1, 2, 0, 18, 18)

            Dim MyImageT1 As New System.Drawing.Bitmap(20, 18)
            Dim newGraph1 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(MyImageT1)
            newGraph1.Clear(Color.White)
            Dim RotatedImage2 As New System.Drawing.Bitmap(20, 18)
            Using newGraphR2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(RotatedImage2)
                Dim cropRectangle1 As New Rectangle(173, 80, 20, 18)
                Dim imageRectangle1 As New Rectangle(0, 0, 20, 18)
                newGraphR2.DrawImage(bmpb, imageRectangle1, cropRectangle1, GraphicsUnit.Pixel)
            End Using
            newGraph1.DrawImage(RotatedImage2, 2, 0, 20, 18)

            Dim MyImageT2 As New System.Drawing.Bitmap(350, 50)
            Dim newGraph2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(MyImageT2)
            newGraph2.Clear(Color.White)
            Dim RotatedImage3 As New System.Drawing.Bitmap(350, 18)
            Using newGraphR3 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(RotatedImage3)
                Dim cropRectangle1 As New Rectangle(2, 40, 350, 18)
                Dim imageRectangle1 As New Rectangle(0, 0, 350, 18)
                newGraphR3.DrawImage(bmpb, imageRectangle1, cropRectangle1, GraphicsUnit.Pixel)
            End Using
            newGraph2.DrawImage(RotatedImage3, 2, 0, 350, 18)

            Dim MyImageT3 As New System.Drawing.Bitmap(350, 50)
            Dim newGraph3 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(MyImageT3)
            newGraph3.Clear(Color.White)

            Dim RotatedImage4 As New System.Drawing.Bitmap(350, 18)
            Using newGraphR4 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(RotatedImage4)
                Dim cropRectangle1 As New Rectangle(2, 161, 350, 18)
                Dim imageRectangle1 As New Rectangle(0, 0, 350, 18)
                newGraphR4.DrawImage(bmpb, imageRectangle1, cropRectangle1, GraphicsUnit.Pixel)
            End Using
            newGraph3.DrawImage(RotatedImage4, 2, 0, 350, 18)

            Dim MyImageT4 As New System.Drawing.Bitmap(80, 50)
            Dim newGraph4 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(MyImageT4)
            newGraph4.Clear(Color.White)
            Dim RotatedImage7 As New System.Drawing.Bitmap(80, 18)
            Using newGraphR7 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(RotatedImage7)
                Dim cropRectangle1 As New Rectangle(2, 21, 80, 18)
                Dim imageRectangle1 As New Rectangle(0, 0, 80, 18)
                newGraphR7.DrawImage(bmpb, imageRectangle1, cropRectangle1, GraphicsUnit.Pixel)
            End Using
            newGraph3.DrawImage(RotatedImage7, 2, 0, 80, 18)

            Dim MyImageT5 As New System.Drawing.Bitmap(300, 100)
            Dim newGraph5 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(MyImageT5)
            newGraph5.Clear(Color.White)
            Dim MyImageT5a As New System.Drawing.Bitmap(350, 18)
            Dim newGraph5a As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(MyImageT5a)
            newGraph5a.Clear(Color.White)
            Dim RotatedImage5 As New System.Drawing.Bitmap(350, 18)
            Using newGraphR5 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(RotatedImage5)
                Dim cropRectangle1 As New Rectangle(155, 99, 350, 18)
                Dim imageRectangle1 As New Rectangle(0, 0, 350, 18)
                newGraphR5.DrawImage(bmpb, imageRectangle1, cropRectangle1, GraphicsUnit.Pixel)
            End Using
            ' Strips are placed at x 100 and y 0, 22, 42, 62 and 82, and each label at x 2 sits 3
            ' pixels below its strip's top. On the 300 pixel canvas only the first 200 columns of
            ' a 350 pixel strip are visible.
            newGraph5.DrawImage(RotatedImage1, 200 - 100, 0, 18, 18)
            newGraph5.DrawImage(RotatedImage2, 200 - 100, 22, 20, 18)
            newGraph5.DrawImage(RotatedImage3, 200 - 100, 22 + 20, 350, 18)
            newGraph5.DrawImage(RotatedImage4, 200 - 100, 22 + 20 + 20, 350, 18)
            newGraph5.DrawImage(RotatedImage7, 200 - 100, 22 + 20 + 20 + 20, 80, 18)
            newGraph5.DrawString("Term                     :", New Font("Arial", 8, FontStyle.Regular), Brushes.Black, New PointF(2, 3))
            newGraph5.DrawString("PPT                       :", New Font("Arial", 8, FontStyle.Regular), Brushes.Black, New PointF(2, 25))
            newGraph5.DrawString("Sum Assured        :", New Font("Arial", 8, FontStyle.Regular), Brushes.Black, New PointF(2, 45))
            newGraph5.DrawString("Premium & Mode  :", New Font("Arial", 8, FontStyle.Regular), Brushes.Black, New PointF(2, 65))
            newGraph5.DrawString("D.O.C.                   :", New Font("Arial", 8, FontStyle.Regular), Brushes.Black, New PointF(2, 85))
            ' Every bitmap and graphics object is disposed except MyImageT5, which PictureBox2
            ' keeps displaying after this method returns.
            newGraph.Dispose() : newGraph1.Dispose() : newGraph2.Dispose() : newGraph3.Dispose()
            newGraph4.Dispose() : newGraph5.Dispose() : newGraph5a.Dispose()
            MyImageT.Dispose() : MyImageT1.Dispose() : MyImageT2.Dispose() : MyImageT3.Dispose()
            MyImageT4.Dispose() : MyImageT5a.Dispose() : bmpb.Dispose()
            RotatedImage1.Dispose() : RotatedImage2.Dispose() : RotatedImage3.Dispose()
            RotatedImage4.Dispose() : RotatedImage5.Dispose() : RotatedImage7.Dispose()
            PictureBox2.Image = MyImageT5
        End If
    End Sub
    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click

    End Sub

    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub


    Private Sub txtSA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSA.TextChanged

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub txtPlanCode_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlanCode.SelectedIndexChanged

    End Sub

    Private Sub txtPolicyNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPolicyNumber.TextChanged

    End Sub
End Class
