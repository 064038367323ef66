Partial Class GeneratePensionPresentation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NewPlanName = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.PicCover = New System.Windows.Forms.PictureBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Acopy = New System.Windows.Forms.CheckBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtAge = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtFromAge = New System.Windows.Forms.ComboBox()
        Me.txtYlyCashReqd = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GDComboAgencyCode = New System.Windows.Forms.ComboBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnCompose = New System.Windows.Forms.Button()
        Me.BtnEffIRR = New System.Windows.Forms.Button()
        Me.btnShowXray = New System.Windows.Forms.Button()
        Me.cboIRR = New System.Windows.Forms.ComboBox()
        Me.btnwhatHappensif = New System.Windows.Forms.Button()
        Me.btnPackComposition = New System.Windows.Forms.Button()
        Me.chFABrateX = New System.Windows.Forms.CheckBox()
        Me.chIRRx = New System.Windows.Forms.CheckBox()
        Me.chBonRateX = New System.Windows.Forms.CheckBox()
        Me.btnPrintPlanWriteUP = New System.Windows.Forms.Button()
        Me.btnSMS = New System.Windows.Forms.Button()
        Me.btnSendEmail = New System.Windows.Forms.Button()
        Me.LblPlanType = New System.Windows.Forms.Label()
        Me.PicPDF = New System.Windows.Forms.PictureBox()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txttitle = New System.Windows.Forms.ComboBox()
        Me.txtToAge = New System.Windows.Forms.ComboBox()
        Me.ComboTRH = New System.Windows.Forms.ComboBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NewPlanName
        '
        Me.NewPlanName.FormattingEnabled = True
        Me.NewPlanName.Items.AddRange(New Object() {"Perfect Pension", "Money hi Money", "Child Education", "Jeevan Bahar", "Maha Anand", "Saral Bachat"})
        Me.NewPlanName.Location = New System.Drawing.Point(133, 38)
        Me.NewPlanName.Margin = New System.Windows.Forms.Padding(2)
        Me.NewPlanName.Name = "NewPlanName"
        Me.NewPlanName.Size = New System.Drawing.Size(308, 21)
        Me.NewPlanName.TabIndex = 626
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(539, -1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(167, 30)
        Me.Button3.TabIndex = 624
        Me.Button3.Text = "Show Presentation"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(279, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(167, 28)
        Me.Button2.TabIndex = 623
        Me.Button2.Text = "Change Cover Page"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(8, 70)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(899, 499)
        Me.WebBrowser1.TabIndex = 622
        '
        'PicCover
        '
        Me.PicCover.Location = New System.Drawing.Point(635, 109)
        Me.PicCover.Name = "PicCover"
        Me.PicCover.Size = New System.Drawing.Size(132, 150)
        Me.PicCover.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCover.TabIndex = 621
        Me.PicCover.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Maroon
        Me.CheckBox1.Location = New System.Drawing.Point(8, 85)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(130, 19)
        Me.CheckBox1.TabIndex = 620
        Me.CheckBox1.Text = "Surrender Value"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Acopy
        '
        Me.Acopy.AutoSize = True
        Me.Acopy.BackColor = System.Drawing.Color.Transparent
        Me.Acopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acopy.ForeColor = System.Drawing.Color.Maroon
        Me.Acopy.Location = New System.Drawing.Point(4, 40)
        Me.Acopy.Name = "Acopy"
        Me.Acopy.Size = New System.Drawing.Size(97, 19)
        Me.Acopy.TabIndex = 619
        Me.Acopy.Text = "Agent Copy"
        Me.Acopy.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.Maroon
        Me.RadioButton2.Location = New System.Drawing.Point(931, 211)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(136, 19)
        Me.RadioButton2.TabIndex = 602
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Hindi Cover Page"
        Me.RadioButton2.UseVisualStyleBackColor = False
        Me.RadioButton2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.txtAge)
        Me.Panel1.Controls.Add(Me.txtName)
        Me.Panel1.Controls.Add(Me.txtFromAge)
        Me.Panel1.Controls.Add(Me.txtYlyCashReqd)
        Me.Panel1.Location = New System.Drawing.Point(927, 236)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 300)
        Me.Panel1.TabIndex = 618
        '
        'txtAge
        '
        Me.txtAge.Location = New System.Drawing.Point(187, 30)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(24, 20)
        Me.txtAge.TabIndex = 632
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(74, 66)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(174, 20)
        Me.txtName.TabIndex = 634
        '
        'txtFromAge
        '
        Me.txtFromAge.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.txtFromAge.FormattingEnabled = True
        Me.txtFromAge.Location = New System.Drawing.Point(171, 162)
        Me.txtFromAge.Name = "txtFromAge"
        Me.txtFromAge.Size = New System.Drawing.Size(40, 21)
        Me.txtFromAge.TabIndex = 636
        '
        'txtYlyCashReqd
        '
        Me.txtYlyCashReqd.Location = New System.Drawing.Point(162, 189)
        Me.txtYlyCashReqd.Name = "txtYlyCashReqd"
        Me.txtYlyCashReqd.Size = New System.Drawing.Size(75, 20)
        Me.txtYlyCashReqd.TabIndex = 633
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Modern No. 20", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(-1, 5)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.TabIndex = 616
        Me.Label3.Text = "Agency Code"
        '
        'GDComboAgencyCode
        '
        Me.GDComboAgencyCode.FormattingEnabled = True
        Me.GDComboAgencyCode.Location = New System.Drawing.Point(106, 5)
        Me.GDComboAgencyCode.Margin = New System.Windows.Forms.Padding(2)
        Me.GDComboAgencyCode.Name = "GDComboAgencyCode"
        Me.GDComboAgencyCode.Size = New System.Drawing.Size(161, 21)
        Me.GDComboAgencyCode.TabIndex = 617
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Maroon
        Me.RadioButton1.Location = New System.Drawing.Point(931, 236)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(150, 19)
        Me.RadioButton1.TabIndex = 601
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "English Cover Page"
        Me.RadioButton1.UseVisualStyleBackColor = False
        Me.RadioButton1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1058, 444)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(39, 23)
        Me.Button1.TabIndex = 615
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnCompose
        '
        Me.btnCompose.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnCompose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCompose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCompose.ForeColor = System.Drawing.Color.White
        Me.btnCompose.Location = New System.Drawing.Point(738, 0)
        Me.btnCompose.Name = "btnCompose"
        Me.btnCompose.Size = New System.Drawing.Size(158, 30)
        Me.btnCompose.TabIndex = 603
        Me.btnCompose.Text = "Save Presentation"
        Me.btnCompose.UseVisualStyleBackColor = False
        '
        'BtnEffIRR
        '
        Me.BtnEffIRR.BackColor = System.Drawing.Color.Olive
        Me.BtnEffIRR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnEffIRR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEffIRR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEffIRR.ForeColor = System.Drawing.Color.White
        Me.BtnEffIRR.Location = New System.Drawing.Point(927, 294)
        Me.BtnEffIRR.Name = "BtnEffIRR"
        Me.BtnEffIRR.Size = New System.Drawing.Size(181, 34)
        Me.BtnEffIRR.TabIndex = 614
        Me.BtnEffIRR.Text = "Effective IRR"
        Me.BtnEffIRR.UseVisualStyleBackColor = False
        '
        'btnShowXray
        '
        Me.btnShowXray.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnShowXray.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnShowXray.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowXray.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowXray.ForeColor = System.Drawing.Color.White
        Me.btnShowXray.Location = New System.Drawing.Point(539, 32)
        Me.btnShowXray.Name = "btnShowXray"
        Me.btnShowXray.Size = New System.Drawing.Size(167, 30)
        Me.btnShowXray.TabIndex = 607
        Me.btnShowXray.Text = "Risk Cover Summary"
        Me.btnShowXray.UseVisualStyleBackColor = False
        '
        'cboIRR
        '
        Me.cboIRR.FormattingEnabled = True
        Me.cboIRR.Location = New System.Drawing.Point(927, 478)
        Me.cboIRR.Name = "cboIRR"
        Me.cboIRR.Size = New System.Drawing.Size(170, 21)
        Me.cboIRR.TabIndex = 613
        '
        'btnwhatHappensif
        '
        Me.btnwhatHappensif.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnwhatHappensif.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnwhatHappensif.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnwhatHappensif.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnwhatHappensif.ForeColor = System.Drawing.Color.White
        Me.btnwhatHappensif.Location = New System.Drawing.Point(738, 32)
        Me.btnwhatHappensif.Name = "btnwhatHappensif"
        Me.btnwhatHappensif.Size = New System.Drawing.Size(158, 30)
        Me.btnwhatHappensif.TabIndex = 612
        Me.btnwhatHappensif.Text = "Your Benefits"
        Me.btnwhatHappensif.UseVisualStyleBackColor = False
        '
        'btnPackComposition
        '
        Me.btnPackComposition.BackColor = System.Drawing.Color.Olive
        Me.btnPackComposition.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPackComposition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPackComposition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPackComposition.ForeColor = System.Drawing.Color.White
        Me.btnPackComposition.Location = New System.Drawing.Point(927, 398)
        Me.btnPackComposition.Name = "btnPackComposition"
        Me.btnPackComposition.Size = New System.Drawing.Size(181, 34)
        Me.btnPackComposition.TabIndex = 611
        Me.btnPackComposition.Text = "Package Composition"
        Me.btnPackComposition.UseVisualStyleBackColor = False
        '
        'chFABrateX
        '
        Me.chFABrateX.AutoSize = True
        Me.chFABrateX.Location = New System.Drawing.Point(1041, 505)
        Me.chFABrateX.Name = "chFABrateX"
        Me.chFABrateX.Size = New System.Drawing.Size(72, 17)
        Me.chFABrateX.TabIndex = 610
        Me.chFABrateX.Text = "FAB Rate"
        Me.chFABrateX.UseVisualStyleBackColor = True
        '
        'chIRRx
        '
        Me.chIRRx.AutoSize = True
        Me.chIRRx.Location = New System.Drawing.Point(925, 505)
        Me.chIRRx.Name = "chIRRx"
        Me.chIRRx.Size = New System.Drawing.Size(45, 17)
        Me.chIRRx.TabIndex = 609
        Me.chIRRx.Text = "IRR"
        Me.chIRRx.UseVisualStyleBackColor = True
        '
        'chBonRateX
        '
        Me.chBonRateX.AutoSize = True
        Me.chBonRateX.Location = New System.Drawing.Point(970, 505)
        Me.chBonRateX.Name = "chBonRateX"
        Me.chBonRateX.Size = New System.Drawing.Size(71, 17)
        Me.chBonRateX.TabIndex = 608
        Me.chBonRateX.Text = "Bon.Rate"
        Me.chBonRateX.UseVisualStyleBackColor = True
        '
        'btnPrintPlanWriteUP
        '
        Me.btnPrintPlanWriteUP.BackColor = System.Drawing.Color.Olive
        Me.btnPrintPlanWriteUP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrintPlanWriteUP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintPlanWriteUP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintPlanWriteUP.ForeColor = System.Drawing.Color.White
        Me.btnPrintPlanWriteUP.Location = New System.Drawing.Point(927, 438)
        Me.btnPrintPlanWriteUP.Name = "btnPrintPlanWriteUP"
        Me.btnPrintPlanWriteUP.Size = New System.Drawing.Size(125, 34)
        Me.btnPrintPlanWriteUP.TabIndex = 606
        Me.btnPrintPlanWriteUP.Text = "Plan Write Up"
        Me.btnPrintPlanWriteUP.UseVisualStyleBackColor = False
        '
        'btnSMS
        '
        Me.btnSMS.BackColor = System.Drawing.Color.Olive
        Me.btnSMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSMS.ForeColor = System.Drawing.Color.White
        Me.btnSMS.Location = New System.Drawing.Point(927, 367)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(181, 34)
        Me.btnSMS.TabIndex = 605
        Me.btnSMS.Text = "Send SMS"
        Me.btnSMS.UseVisualStyleBackColor = False
        '
        'btnSendEmail
        '
        Me.btnSendEmail.BackColor = System.Drawing.Color.Olive
        Me.btnSendEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSendEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendEmail.ForeColor = System.Drawing.Color.White
        Me.btnSendEmail.Location = New System.Drawing.Point(927, 334)
        Me.btnSendEmail.Name = "btnSendEmail"
        Me.btnSendEmail.Size = New System.Drawing.Size(181, 34)
        Me.btnSendEmail.TabIndex = 604
        Me.btnSendEmail.Text = "Send Email"
        Me.btnSendEmail.UseVisualStyleBackColor = False
        '
        'LblPlanType
        '
        Me.LblPlanType.AutoSize = True
        Me.LblPlanType.Location = New System.Drawing.Point(724, 72)
        Me.LblPlanType.Name = "LblPlanType"
        Me.LblPlanType.Size = New System.Drawing.Size(40, 13)
        Me.LblPlanType.TabIndex = 625
        Me.LblPlanType.Text = "Endow"
        '
        'PicPDF
        '
        Me.PicPDF.Location = New System.Drawing.Point(292, 7)
        Me.PicPDF.Name = "PicPDF"
        Me.PicPDF.Size = New System.Drawing.Size(14, 19)
        Me.PicPDF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPDF.TabIndex = 627
        Me.PicPDF.TabStop = False
        '
        'D1
        '
        Me.D1.AllowUserToAddRows = False
        Me.D1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column13, Me.Column11, Me.Column12, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19})
        Me.D1.Location = New System.Drawing.Point(958, 161)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(263, 58)
        Me.D1.TabIndex = 630
        '
        'Column1
        '
        Me.Column1.HeaderText = "Plan Code"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "Policy Term"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 50
        '
        'Column3
        '
        Me.Column3.HeaderText = "PPT"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 50
        '
        'Column4
        '
        Me.Column4.HeaderText = "Cash Flow Reqd."
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Sum Assured"
        Me.Column5.Name = "Column5"
        '
        'Column13
        '
        Me.Column13.HeaderText = "Accident Sum Assured"
        Me.Column13.Name = "Column13"
        '
        'Column11
        '
        Me.Column11.HeaderText = "Yearly Outgo (Provisional)"
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        Me.Column12.HeaderText = "Age"
        Me.Column12.Name = "Column12"
        Me.Column12.Width = 50
        '
        'Column6
        '
        Me.Column6.HeaderText = "Yearly Premium"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 80
        '
        'Column7
        '
        Me.Column7.HeaderText = "Half Yearly Premium"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 80
        '
        'Column8
        '
        Me.Column8.HeaderText = "Quarterly Premium"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 80
        '
        'Column9
        '
        Me.Column9.HeaderText = "Monthly ECS / SSS premium"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 70
        '
        'Column10
        '
        Me.Column10.HeaderText = "Monthly (Ord) Premium"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 70
        '
        'Column14
        '
        Me.Column14.HeaderText = "Name"
        Me.Column14.Name = "Column14"
        Me.Column14.Visible = False
        '
        'Column15
        '
        Me.Column15.HeaderText = "HusOrWife"
        Me.Column15.Name = "Column15"
        Me.Column15.Visible = False
        '
        'Column16
        '
        Me.Column16.HeaderText = "Base Amount"
        Me.Column16.Name = "Column16"
        Me.Column16.Visible = False
        Me.Column16.Width = 80
        '
        'Column17
        '
        Me.Column17.HeaderText = "Plan/Term/PPT"
        Me.Column17.Name = "Column17"
        Me.Column17.Visible = False
        '
        'Column18
        '
        Me.Column18.HeaderText = "Bonus Rate"
        Me.Column18.Name = "Column18"
        '
        'Column19
        '
        Me.Column19.HeaderText = "FAB Rate"
        Me.Column19.Name = "Column19"
        '
        'txttitle
        '
        Me.txttitle.FormattingEnabled = True
        Me.txttitle.Location = New System.Drawing.Point(1108, 374)
        Me.txttitle.Name = "txttitle"
        Me.txttitle.Size = New System.Drawing.Size(44, 21)
        Me.txttitle.TabIndex = 631
        '
        'txtToAge
        '
        Me.txtToAge.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.txtToAge.FormattingEnabled = True
        Me.txtToAge.Location = New System.Drawing.Point(1114, 347)
        Me.txtToAge.Name = "txtToAge"
        Me.txtToAge.Size = New System.Drawing.Size(42, 21)
        Me.txtToAge.TabIndex = 637
        '
        'ComboTRH
        '
        Me.ComboTRH.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboTRH.FormattingEnabled = True
        Me.ComboTRH.Location = New System.Drawing.Point(1114, 239)
        Me.ComboTRH.Name = "ComboTRH"
        Me.ComboTRH.Size = New System.Drawing.Size(50, 21)
        Me.ComboTRH.TabIndex = 635
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.DataGridViewTextBoxColumn49, Me.DataGridViewTextBoxColumn50, Me.DataGridViewTextBoxColumn51})
        Me.DataGridView2.Location = New System.Drawing.Point(946, 5)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(206, 68)
        Me.DataGridView2.TabIndex = 639
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.Visible = False
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.Width = 50
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "Year"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.Width = 70
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "Natural Cover"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = "Accident Cover"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "Annualised Premium"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.HeaderText = "Tax Saved"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "Net Premium"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.HeaderText = "Loan Value"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = "Maturity Amount"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.HeaderText = "Net Receipt"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.HeaderText = "SA"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.Visible = False
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.HeaderText = "Bonus"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.Visible = False
        '
        'DataGridViewTextBoxColumn51
        '
        Me.DataGridViewTextBoxColumn51.HeaderText = "FAB"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37})
        Me.DataGridView1.Location = New System.Drawing.Point(946, 85)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(218, 70)
        Me.DataGridView1.TabIndex = 638
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Visible = False
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Width = 50
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "Year"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Width = 70
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "Natural Cover"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Accident Cover"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "Annualised Premium"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "Tax Saved"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "Net Premium"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "Loan Value"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "Maturity Amount"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "Net Receipt"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "SA"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.Visible = False
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "Bonus"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.Visible = False
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "FAB"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.Visible = False
        '
        'GeneratePensionPresentation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(916, 569)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.txtToAge)
        Me.Controls.Add(Me.ComboTRH)
        Me.Controls.Add(Me.txttitle)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.NewPlanName)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.PicCover)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Acopy)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GDComboAgencyCode)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnCompose)
        Me.Controls.Add(Me.BtnEffIRR)
        Me.Controls.Add(Me.btnShowXray)
        Me.Controls.Add(Me.cboIRR)
        Me.Controls.Add(Me.btnwhatHappensif)
        Me.Controls.Add(Me.btnPackComposition)
        Me.Controls.Add(Me.chFABrateX)
        Me.Controls.Add(Me.chIRRx)
        Me.Controls.Add(Me.chBonRateX)
        Me.Controls.Add(Me.btnPrintPlanWriteUP)
        Me.Controls.Add(Me.btnSMS)
        Me.Controls.Add(Me.btnSendEmail)
        Me.Controls.Add(Me.LblPlanType)
        Me.Controls.Add(Me.PicPDF)
        Me.Name = "GeneratePensionPresentation"
        Me.Text = "Plan Presentation"
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
