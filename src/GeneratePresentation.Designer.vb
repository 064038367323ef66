Partial Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GeneratePresentation))
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnEffIRR = New System.Windows.Forms.Button()
        Me.cboIRR = New System.Windows.Forms.ComboBox()
        Me.btnwhatHappensif = New System.Windows.Forms.Button()
        Me.btnPackComposition = New System.Windows.Forms.Button()
        Me.chFABrateX = New System.Windows.Forms.CheckBox()
        Me.chIRRx = New System.Windows.Forms.CheckBox()
        Me.chBonRateX = New System.Windows.Forms.CheckBox()
        Me.btnShowXray = New System.Windows.Forms.Button()
        Me.btnPrintPlanWriteUP = New System.Windows.Forms.Button()
        Me.btnSMS = New System.Windows.Forms.Button()
        Me.btnSendEmail = New System.Windows.Forms.Button()
        Me.btnCompose = New System.Windows.Forms.Button()
        Me.GDComboAgencyCode = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Acopy = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.PicCover = New System.Windows.Forms.PictureBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LblPlanType = New System.Windows.Forms.Label()
        Me.NewPlanName = New System.Windows.Forms.ComboBox()
        Me.PicPDF = New System.Windows.Forms.PictureBox()
        Me.PensionView = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PensionView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Waitpic = New System.Windows.Forms.PictureBox()
        Me.AxAcroPDF1 = New AxAcroPDFLib.AxAcroPDF()
        Me.logos = New System.Windows.Forms.PictureBox()
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PensionView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PensionView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.Waitpic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxAcroPDF1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.Maroon
        Me.RadioButton2.Location = New System.Drawing.Point(1111, 235)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(136, 19)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Hindi Cover Page"
        Me.RadioButton2.UseVisualStyleBackColor = False
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Maroon
        Me.RadioButton1.Location = New System.Drawing.Point(1111, 260)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(150, 19)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "English Cover Page"
        Me.RadioButton1.UseVisualStyleBackColor = False
        Me.RadioButton1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1291, 468)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(39, 23)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BtnEffIRR
        '
        Me.BtnEffIRR.BackColor = System.Drawing.Color.Olive
        Me.BtnEffIRR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnEffIRR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEffIRR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEffIRR.ForeColor = System.Drawing.Color.White
        Me.BtnEffIRR.Location = New System.Drawing.Point(1160, 318)
        Me.BtnEffIRR.Name = "BtnEffIRR"
        Me.BtnEffIRR.Size = New System.Drawing.Size(181, 34)
        Me.BtnEffIRR.TabIndex = 25
        Me.BtnEffIRR.Text = "Effective IRR"
        Me.BtnEffIRR.UseVisualStyleBackColor = False
        '
        'cboIRR
        '
        Me.cboIRR.FormattingEnabled = True
        Me.cboIRR.Location = New System.Drawing.Point(1160, 502)
        Me.cboIRR.Name = "cboIRR"
        Me.cboIRR.Size = New System.Drawing.Size(170, 21)
        Me.cboIRR.TabIndex = 24
        '
        'btnwhatHappensif
        '
        Me.btnwhatHappensif.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnwhatHappensif.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnwhatHappensif.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnwhatHappensif.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnwhatHappensif.ForeColor = System.Drawing.Color.White
        Me.btnwhatHappensif.Location = New System.Drawing.Point(698, 3)
        Me.btnwhatHappensif.Name = "btnwhatHappensif"
        Me.btnwhatHappensif.Size = New System.Drawing.Size(114, 29)
        Me.btnwhatHappensif.TabIndex = 23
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
        Me.btnPackComposition.Location = New System.Drawing.Point(1160, 422)
        Me.btnPackComposition.Name = "btnPackComposition"
        Me.btnPackComposition.Size = New System.Drawing.Size(181, 34)
        Me.btnPackComposition.TabIndex = 22
        Me.btnPackComposition.Text = "Package Composition"
        Me.btnPackComposition.UseVisualStyleBackColor = False
        '
        'chFABrateX
        '
        Me.chFABrateX.AutoSize = True
        Me.chFABrateX.Location = New System.Drawing.Point(1274, 529)
        Me.chFABrateX.Name = "chFABrateX"
        Me.chFABrateX.Size = New System.Drawing.Size(72, 17)
        Me.chFABrateX.TabIndex = 21
        Me.chFABrateX.Text = "FAB Rate"
        Me.chFABrateX.UseVisualStyleBackColor = True
        '
        'chIRRx
        '
        Me.chIRRx.AutoSize = True
        Me.chIRRx.Location = New System.Drawing.Point(1158, 529)
        Me.chIRRx.Name = "chIRRx"
        Me.chIRRx.Size = New System.Drawing.Size(45, 17)
        Me.chIRRx.TabIndex = 20
        Me.chIRRx.Text = "IRR"
        Me.chIRRx.UseVisualStyleBackColor = True
        '
        'chBonRateX
        '
        Me.chBonRateX.AutoSize = True
        Me.chBonRateX.Location = New System.Drawing.Point(1203, 529)
        Me.chBonRateX.Name = "chBonRateX"
        Me.chBonRateX.Size = New System.Drawing.Size(71, 17)
        Me.chBonRateX.TabIndex = 19
        Me.chBonRateX.Text = "Bon.Rate"
        Me.chBonRateX.UseVisualStyleBackColor = True
        '
        'btnShowXray
        '
        Me.btnShowXray.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnShowXray.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnShowXray.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowXray.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowXray.ForeColor = System.Drawing.Color.White
        Me.btnShowXray.Location = New System.Drawing.Point(580, 3)
        Me.btnShowXray.Name = "btnShowXray"
        Me.btnShowXray.Size = New System.Drawing.Size(107, 30)
        Me.btnShowXray.TabIndex = 18
        Me.btnShowXray.Text = "Risk Cover Summary"
        Me.btnShowXray.UseVisualStyleBackColor = False
        '
        'btnPrintPlanWriteUP
        '
        Me.btnPrintPlanWriteUP.BackColor = System.Drawing.Color.Olive
        Me.btnPrintPlanWriteUP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrintPlanWriteUP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintPlanWriteUP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintPlanWriteUP.ForeColor = System.Drawing.Color.White
        Me.btnPrintPlanWriteUP.Location = New System.Drawing.Point(1160, 462)
        Me.btnPrintPlanWriteUP.Name = "btnPrintPlanWriteUP"
        Me.btnPrintPlanWriteUP.Size = New System.Drawing.Size(125, 34)
        Me.btnPrintPlanWriteUP.TabIndex = 17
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
        Me.btnSMS.Location = New System.Drawing.Point(1160, 391)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(181, 34)
        Me.btnSMS.TabIndex = 16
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
        Me.btnSendEmail.Location = New System.Drawing.Point(1160, 358)
        Me.btnSendEmail.Name = "btnSendEmail"
        Me.btnSendEmail.Size = New System.Drawing.Size(181, 34)
        Me.btnSendEmail.TabIndex = 15
        Me.btnSendEmail.Text = "Send Email"
        Me.btnSendEmail.UseVisualStyleBackColor = False
        '
        'btnCompose
        '
        Me.btnCompose.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnCompose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCompose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCompose.ForeColor = System.Drawing.Color.White
        Me.btnCompose.Location = New System.Drawing.Point(724, -38)
        Me.btnCompose.Name = "btnCompose"
        Me.btnCompose.Size = New System.Drawing.Size(179, 29)
        Me.btnCompose.TabIndex = 14
        Me.btnCompose.Text = "Save Presentation"
        Me.btnCompose.UseVisualStyleBackColor = False
        '
        'GDComboAgencyCode
        '
        Me.GDComboAgencyCode.FormattingEnabled = True
        Me.GDComboAgencyCode.Location = New System.Drawing.Point(108, 7)
        Me.GDComboAgencyCode.Margin = New System.Windows.Forms.Padding(2)
        Me.GDComboAgencyCode.Name = "GDComboAgencyCode"
        Me.GDComboAgencyCode.Size = New System.Drawing.Size(101, 21)
        Me.GDComboAgencyCode.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Modern No. 20", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(4, 8)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Agency Code"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Location = New System.Drawing.Point(900, 94)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(548, 479)
        Me.Panel1.TabIndex = 31
        '
        'Acopy
        '
        Me.Acopy.AutoSize = True
        Me.Acopy.BackColor = System.Drawing.Color.Transparent
        Me.Acopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acopy.ForeColor = System.Drawing.Color.Maroon
        Me.Acopy.Location = New System.Drawing.Point(214, 0)
        Me.Acopy.Name = "Acopy"
        Me.Acopy.Size = New System.Drawing.Size(97, 19)
        Me.Acopy.TabIndex = 586
        Me.Acopy.Text = "Agent Copy"
        Me.Acopy.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Maroon
        Me.CheckBox1.Location = New System.Drawing.Point(213, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(130, 19)
        Me.CheckBox1.TabIndex = 587
        Me.CheckBox1.Text = "Surrender Value"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'PicCover
        '
        Me.PicCover.BackColor = System.Drawing.Color.White
        Me.PicCover.Location = New System.Drawing.Point(4, 67)
        Me.PicCover.Name = "PicCover"
        Me.PicCover.Size = New System.Drawing.Size(10, 10)
        Me.PicCover.TabIndex = 594
        Me.PicCover.TabStop = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(21, 92)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(806, 580)
        Me.WebBrowser1.TabIndex = 595
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(349, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 28)
        Me.Button2.TabIndex = 596
        Me.Button2.Text = "Cover Image"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(475, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(70, 30)
        Me.Button3.TabIndex = 597
        Me.Button3.Text = "Show"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'LblPlanType
        '
        Me.LblPlanType.AutoSize = True
        Me.LblPlanType.Location = New System.Drawing.Point(795, 73)
        Me.LblPlanType.Name = "LblPlanType"
        Me.LblPlanType.Size = New System.Drawing.Size(40, 13)
        Me.LblPlanType.TabIndex = 598
        Me.LblPlanType.Text = "Endow"
        '
        'NewPlanName
        '
        Me.NewPlanName.FormattingEnabled = True
        Me.NewPlanName.Items.AddRange(New Object() {"Perfect Pension", "Money hi Money", "Child Education", "Jeevan Bahar", "Maha Anand", "Saral Bachat"})
        Me.NewPlanName.Location = New System.Drawing.Point(817, 7)
        Me.NewPlanName.Margin = New System.Windows.Forms.Padding(2)
        Me.NewPlanName.Name = "NewPlanName"
        Me.NewPlanName.Size = New System.Drawing.Size(176, 21)
        Me.NewPlanName.TabIndex = 599
        '
        'PicPDF
        '
        Me.PicPDF.BackColor = System.Drawing.Color.White
        Me.PicPDF.Location = New System.Drawing.Point(4, 51)
        Me.PicPDF.Name = "PicPDF"
        Me.PicPDF.Size = New System.Drawing.Size(10, 10)
        Me.PicPDF.TabIndex = 600
        Me.PicPDF.TabStop = False
        '
        'PensionView
        '
        Me.PensionView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PensionView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.PensionView.Location = New System.Drawing.Point(1038, 120)
        Me.PensionView.Name = "PensionView"
        Me.PensionView.Size = New System.Drawing.Size(55, 53)
        Me.PensionView.TabIndex = 601
        '
        'Column1
        '
        Me.Column1.HeaderText = "Pen Type"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Yearly"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "H-Yearly"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Quarterly"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Monthly"
        Me.Column5.Name = "Column5"
        '
        'PensionView2
        '
        Me.PensionView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PensionView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.PensionView2.Location = New System.Drawing.Point(1111, 120)
        Me.PensionView2.Name = "PensionView2"
        Me.PensionView2.Size = New System.Drawing.Size(113, 65)
        Me.PensionView2.TabIndex = 602
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Yearly"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "H-Yearly"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Quarterly"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Monthly"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn52, Me.DataGridViewTextBoxColumn53, Me.DataGridViewTextBoxColumn54, Me.DataGridViewTextBoxColumn55, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn57, Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn59, Me.DataGridViewTextBoxColumn60, Me.DataGridViewTextBoxColumn61})
        Me.DataGridView1.Location = New System.Drawing.Point(1051, 179)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(125, 79)
        Me.DataGridView1.TabIndex = 626
        '
        'DataGridViewTextBoxColumn52
        '
        Me.DataGridViewTextBoxColumn52.HeaderText = "Year"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        '
        'DataGridViewTextBoxColumn53
        '
        Me.DataGridViewTextBoxColumn53.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        '
        'DataGridViewTextBoxColumn54
        '
        Me.DataGridViewTextBoxColumn54.HeaderText = "Natural"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        '
        'DataGridViewTextBoxColumn55
        '
        Me.DataGridViewTextBoxColumn55.HeaderText = "Accidental"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        '
        'DataGridViewTextBoxColumn56
        '
        Me.DataGridViewTextBoxColumn56.HeaderText = "Premium"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        '
        'DataGridViewTextBoxColumn57
        '
        Me.DataGridViewTextBoxColumn57.HeaderText = "Tax"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        '
        'DataGridViewTextBoxColumn58
        '
        Me.DataGridViewTextBoxColumn58.HeaderText = "Total Premium"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        '
        'DataGridViewTextBoxColumn59
        '
        Me.DataGridViewTextBoxColumn59.HeaderText = "Surrender Value"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        '
        'DataGridViewTextBoxColumn60
        '
        Me.DataGridViewTextBoxColumn60.HeaderText = "Loan Value"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        '
        'DataGridViewTextBoxColumn61
        '
        Me.DataGridViewTextBoxColumn61.HeaderText = "Maturity"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.RosyBrown
        Me.Panel2.Controls.Add(Me.Waitpic)
        Me.Panel2.Controls.Add(Me.Acopy)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.AxAcroPDF1)
        Me.Panel2.Controls.Add(Me.PicCover)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.WebBrowser1)
        Me.Panel2.Controls.Add(Me.PicPDF)
        Me.Panel2.Controls.Add(Me.btnwhatHappensif)
        Me.Panel2.Controls.Add(Me.btnShowXray)
        Me.Panel2.Controls.Add(Me.btnCompose)
        Me.Panel2.Controls.Add(Me.GDComboAgencyCode)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.NewPlanName)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.logos)
        Me.Panel2.Location = New System.Drawing.Point(48, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1000, 750)
        Me.Panel2.TabIndex = 627
        '
        'Waitpic
        '
        Me.Waitpic.ErrorImage = Nothing
        Me.Waitpic.Image = CType(resources.GetObject("Waitpic.Image"), System.Drawing.Image)
        Me.Waitpic.InitialImage = Nothing
        Me.Waitpic.Location = New System.Drawing.Point(359, 290)
        Me.Waitpic.Name = "Waitpic"
        Me.Waitpic.Size = New System.Drawing.Size(300, 108)
        Me.Waitpic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Waitpic.TabIndex = 658
        Me.Waitpic.TabStop = False
        Me.Waitpic.Visible = False
        '
        'AxAcroPDF1
        '
        Me.AxAcroPDF1.Enabled = True
        Me.AxAcroPDF1.Location = New System.Drawing.Point(7, 38)
        Me.AxAcroPDF1.Name = "AxAcroPDF1"
        Me.AxAcroPDF1.OcxState = CType(resources.GetObject("AxAcroPDF1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxAcroPDF1.Size = New System.Drawing.Size(986, 699)
        Me.AxAcroPDF1.TabIndex = 601
        '
        'logos
        '
        Me.logos.BackColor = System.Drawing.Color.White
        Me.logos.Location = New System.Drawing.Point(4, 39)
        Me.logos.Name = "logos"
        Me.logos.Size = New System.Drawing.Size(10, 10)
        Me.logos.TabIndex = 657
        Me.logos.TabStop = False
        '
        'GeneratePresentation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(1100, 742)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PensionView2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.PensionView)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnEffIRR)
        Me.Controls.Add(Me.cboIRR)
        Me.Controls.Add(Me.btnPackComposition)
        Me.Controls.Add(Me.chFABrateX)
        Me.Controls.Add(Me.chIRRx)
        Me.Controls.Add(Me.chBonRateX)
        Me.Controls.Add(Me.btnPrintPlanWriteUP)
        Me.Controls.Add(Me.btnSMS)
        Me.Controls.Add(Me.btnSendEmail)
        Me.Controls.Add(Me.LblPlanType)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "GeneratePresentation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PensionView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PensionView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Waitpic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxAcroPDF1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
