Partial Class GS06
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GS06))
        Me.Label42 = New System.Windows.Forms.Label()
        Me.btnFindPlans = New System.Windows.Forms.Button()
        Me.txtInflationRate = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtYlyCashReqd = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.txttitle = New System.Windows.Forms.ComboBox()
        Me.txtFromAge = New System.Windows.Forms.TextBox()
        Me.txtToAge = New System.Windows.Forms.TextBox()
        Me.btnFillCashFlowSheet = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboPlans = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboTaxRate = New System.Windows.Forms.ComboBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.btnCalSA = New System.Windows.Forms.Button()
        Me.ComboMM = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboYYYY = New System.Windows.Forms.ComboBox()
        Me.txtDOB = New System.Windows.Forms.DateTimePicker()
        Me.ComboDD = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnCalAge = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAge = New System.Windows.Forms.TextBox()
        Me.DVG1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtChildName = New System.Windows.Forms.TextBox()
        Me.txtChildAge = New System.Windows.Forms.TextBox()
        Me.btnUseHint = New System.Windows.Forms.Button()
        Me.txtTaxRate = New System.Windows.Forms.ComboBox()
        Me.Label = New System.Windows.Forms.Label()
        Me.lblModify = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label7222 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5222 = New System.Windows.Forms.Label()
        Me.Label4222 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Label322 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtIrr = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.btnShowCashFlow = New System.Windows.Forms.Button()
        Me.txtOutgoG1 = New System.Windows.Forms.TextBox()
        Me.txtDOB1 = New System.Windows.Forms.TextBox()
        Me.txtReceipts1 = New System.Windows.Forms.TextBox()
        Me.txtOutgoN1 = New System.Windows.Forms.TextBox()
        Me.txtAge1 = New System.Windows.Forms.TextBox()
        Me.txttitle1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        CType(Me.DVG1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(9, 22)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(102, 15)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "Parent's Name"
        '
        'btnFindPlans
        '
        Me.btnFindPlans.BackColor = System.Drawing.Color.IndianRed
        Me.btnFindPlans.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFindPlans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindPlans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindPlans.ForeColor = System.Drawing.Color.White
        Me.btnFindPlans.Location = New System.Drawing.Point(332, 315)
        Me.btnFindPlans.Name = "btnFindPlans"
        Me.btnFindPlans.Size = New System.Drawing.Size(112, 29)
        Me.btnFindPlans.TabIndex = 14
        Me.btnFindPlans.Text = "Find Plans"
        Me.btnFindPlans.UseVisualStyleBackColor = False
        '
        'txtInflationRate
        '
        Me.txtInflationRate.Location = New System.Drawing.Point(422, 33)
        Me.txtInflationRate.Name = "txtInflationRate"
        Me.txtInflationRate.Size = New System.Drawing.Size(64, 20)
        Me.txtInflationRate.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(413, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 15)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Inflation Rate"
        '
        'txtYlyCashReqd
        '
        Me.txtYlyCashReqd.Location = New System.Drawing.Point(15, 33)
        Me.txtYlyCashReqd.Name = "txtYlyCashReqd"
        Me.txtYlyCashReqd.Size = New System.Drawing.Size(96, 20)
        Me.txtYlyCashReqd.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(917, 195)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 15)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "Plan"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(332, 607)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 64
        Me.Button1.Text = "Button2"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 15)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Yly Cash Reqd"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(287, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 15)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "To Child's Age"
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(141, 402)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(82, 32)
        Me.btnBack.TabIndex = 63
        Me.btnBack.Text = "Button2"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'txttitle
        '
        Me.txttitle.FormattingEnabled = True
        Me.txttitle.Location = New System.Drawing.Point(117, 18)
        Me.txttitle.Name = "txttitle"
        Me.txttitle.Size = New System.Drawing.Size(57, 21)
        Me.txttitle.TabIndex = 49
        '
        'txtFromAge
        '
        Me.txtFromAge.Location = New System.Drawing.Point(144, 33)
        Me.txtFromAge.Name = "txtFromAge"
        Me.txtFromAge.Size = New System.Drawing.Size(96, 20)
        Me.txtFromAge.TabIndex = 9
        '
        'txtToAge
        '
        Me.txtToAge.Location = New System.Drawing.Point(303, 33)
        Me.txtToAge.Name = "txtToAge"
        Me.txtToAge.Size = New System.Drawing.Size(64, 20)
        Me.txtToAge.TabIndex = 11
        '
        'btnFillCashFlowSheet
        '
        Me.btnFillCashFlowSheet.BackColor = System.Drawing.Color.Teal
        Me.btnFillCashFlowSheet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFillCashFlowSheet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFillCashFlowSheet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFillCashFlowSheet.ForeColor = System.Drawing.Color.White
        Me.btnFillCashFlowSheet.Location = New System.Drawing.Point(615, 27)
        Me.btnFillCashFlowSheet.Name = "btnFillCashFlowSheet"
        Me.btnFillCashFlowSheet.Size = New System.Drawing.Size(161, 27)
        Me.btnFillCashFlowSheet.TabIndex = 8
        Me.btnFillCashFlowSheet.Text = "Fill Cash Flow Sheet"
        Me.btnFillCashFlowSheet.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(141, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 15)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "From Child's Age"
        '
        'ComboPlans
        '
        Me.ComboPlans.FormattingEnabled = True
        Me.ComboPlans.Location = New System.Drawing.Point(903, 216)
        Me.ComboPlans.Name = "ComboPlans"
        Me.ComboPlans.Size = New System.Drawing.Size(75, 21)
        Me.ComboPlans.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(531, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 15)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Tax Rate"
        '
        'ComboTaxRate
        '
        Me.ComboTaxRate.FormattingEnabled = True
        Me.ComboTaxRate.Location = New System.Drawing.Point(537, 33)
        Me.ComboTaxRate.Name = "ComboTaxRate"
        Me.ComboTaxRate.Size = New System.Drawing.Size(50, 21)
        Me.ComboTaxRate.TabIndex = 60
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 202)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(795, 13)
        Me.ProgressBar1.TabIndex = 5
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(176, 19)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(158, 20)
        Me.txtName.TabIndex = 55
        '
        'btnCalSA
        '
        Me.btnCalSA.BackColor = System.Drawing.Color.Teal
        Me.btnCalSA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalSA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalSA.ForeColor = System.Drawing.Color.White
        Me.btnCalSA.Location = New System.Drawing.Point(670, 530)
        Me.btnCalSA.Name = "btnCalSA"
        Me.btnCalSA.Size = New System.Drawing.Size(139, 25)
        Me.btnCalSA.TabIndex = 54
        Me.btnCalSA.Text = "Report"
        Me.btnCalSA.UseVisualStyleBackColor = False
        '
        'ComboMM
        '
        Me.ComboMM.FormattingEnabled = True
        Me.ComboMM.Location = New System.Drawing.Point(429, 18)
        Me.ComboMM.Name = "ComboMM"
        Me.ComboMM.Size = New System.Drawing.Size(46, 21)
        Me.ComboMM.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(538, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 15)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "DOB"
        '
        'ComboYYYY
        '
        Me.ComboYYYY.FormattingEnabled = True
        Me.ComboYYYY.Location = New System.Drawing.Point(478, 18)
        Me.ComboYYYY.Name = "ComboYYYY"
        Me.ComboYYYY.Size = New System.Drawing.Size(53, 21)
        Me.ComboYYYY.TabIndex = 3
        '
        'txtDOB
        '
        Me.txtDOB.CustomFormat = "dd/MM/yyyy"
        Me.txtDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDOB.Location = New System.Drawing.Point(578, 18)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(90, 20)
        Me.txtDOB.TabIndex = 45
        '
        'ComboDD
        '
        Me.ComboDD.FormattingEnabled = True
        Me.ComboDD.Location = New System.Drawing.Point(385, 18)
        Me.ComboDD.Name = "ComboDD"
        Me.ComboDD.Size = New System.Drawing.Size(38, 21)
        Me.ComboDD.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(340, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 15)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Date:"
        '
        'btnCalAge
        '
        Me.btnCalAge.Location = New System.Drawing.Point(920, 16)
        Me.btnCalAge.Name = "btnCalAge"
        Me.btnCalAge.Size = New System.Drawing.Size(79, 29)
        Me.btnCalAge.TabIndex = 0
        Me.btnCalAge.Text = "Cal. Age"
        Me.btnCalAge.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(672, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 15)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Age Now"
        '
        'txtAge
        '
        Me.txtAge.Location = New System.Drawing.Point(739, 19)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(38, 20)
        Me.txtAge.TabIndex = 29
        '
        'DVG1
        '
        Me.DVG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DVG1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column10, Me.Column9, Me.Column4, Me.Column6, Me.Column7, Me.Column8, Me.Column11, Me.Column5, Me.Column12})
        Me.DVG1.Location = New System.Drawing.Point(11, 219)
        Me.DVG1.Name = "DVG1"
        Me.DVG1.Size = New System.Drawing.Size(798, 305)
        Me.DVG1.TabIndex = 52
        '
        'Column1
        '
        Me.Column1.HeaderText = "Age"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Reqd. Cash Flow"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Sum Assured"
        Me.Column3.Name = "Column3"
        '
        'Column10
        '
        Me.Column10.HeaderText = "Acc. S.A."
        Me.Column10.Name = "Column10"
        '
        'Column9
        '
        Me.Column9.HeaderText = "Term Rider SA"
        Me.Column9.Name = "Column9"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Total Premium"
        Me.Column4.Name = "Column4"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Yly Prm"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Hly Prm"
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.HeaderText = "Qly Prm"
        Me.Column8.Name = "Column8"
        '
        'Column11
        '
        Me.Column11.HeaderText = "Mly (ECS/SSS) Prm"
        Me.Column11.Name = "Column11"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Term"
        Me.Column5.Name = "Column5"
        '
        'Column12
        '
        Me.Column12.HeaderText = "Child Age"
        Me.Column12.Name = "Column12"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 15)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Child's Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(299, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 15)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Child's Age Now"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(436, 260)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 15)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "CASH FLOW SHEET"
        '
        'txtChildName
        '
        Me.txtChildName.Location = New System.Drawing.Point(122, 19)
        Me.txtChildName.Name = "txtChildName"
        Me.txtChildName.Size = New System.Drawing.Size(171, 20)
        Me.txtChildName.TabIndex = 16
        '
        'txtChildAge
        '
        Me.txtChildAge.Location = New System.Drawing.Point(414, 17)
        Me.txtChildAge.Name = "txtChildAge"
        Me.txtChildAge.Size = New System.Drawing.Size(47, 20)
        Me.txtChildAge.TabIndex = 15
        '
        'btnUseHint
        '
        Me.btnUseHint.Location = New System.Drawing.Point(33, 447)
        Me.btnUseHint.Name = "btnUseHint"
        Me.btnUseHint.Size = New System.Drawing.Size(64, 34)
        Me.btnUseHint.TabIndex = 62
        Me.btnUseHint.Text = "Help"
        Me.btnUseHint.UseVisualStyleBackColor = True
        '
        'txtTaxRate
        '
        Me.txtTaxRate.FormattingEnabled = True
        Me.txtTaxRate.Location = New System.Drawing.Point(1036, 115)
        Me.txtTaxRate.Name = "txtTaxRate"
        Me.txtTaxRate.Size = New System.Drawing.Size(57, 21)
        Me.txtTaxRate.TabIndex = 65
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.ForeColor = System.Drawing.Color.White
        Me.Label.Location = New System.Drawing.Point(369, 408)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(79, 15)
        Me.Label.TabIndex = 61
        Me.Label.Text = "dd/MM/yyyy"
        '
        'lblModify
        '
        Me.lblModify.AutoSize = True
        Me.lblModify.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModify.ForeColor = System.Drawing.Color.White
        Me.lblModify.Location = New System.Drawing.Point(400, 286)
        Me.lblModify.Name = "lblModify"
        Me.lblModify.Size = New System.Drawing.Size(328, 15)
        Me.lblModify.TabIndex = 57
        Me.lblModify.Text = "YOU CAN MODIFY THE REQD CASH VALUES NOW"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(2040, 492)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 13)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "111"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tax Saving"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Annual Premium"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'Acc
        '
        Me.Acc.HeaderText = "Accident Risk Cover"
        Me.Acc.Name = "Acc"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Natural Risk Cover"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Net Out go"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Maturity Amount"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Amount in Hand after paying premium"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'Label7222
        '
        Me.Label7222.AutoSize = True
        Me.Label7222.Location = New System.Drawing.Point(1150, 403)
        Me.Label7222.Name = "Label7222"
        Me.Label7222.Size = New System.Drawing.Size(86, 13)
        Me.Label7222.TabIndex = 82
        Me.Label7222.Text = "After Tax Saving"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1320, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "Age"
        '
        'Label5222
        '
        Me.Label5222.AutoSize = True
        Me.Label5222.Location = New System.Drawing.Point(990, 465)
        Me.Label5222.Name = "Label5222"
        Me.Label5222.Size = New System.Drawing.Size(100, 13)
        Me.Label5222.TabIndex = 80
        Me.Label5222.Text = "Receipts (Tax Free)"
        '
        'Label4222
        '
        Me.Label4222.AutoSize = True
        Me.Label4222.Location = New System.Drawing.Point(1016, 403)
        Me.Label4222.Name = "Label4222"
        Me.Label4222.Size = New System.Drawing.Size(95, 13)
        Me.Label4222.TabIndex = 79
        Me.Label4222.Text = "Before Tax Saving"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'D1
        '
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn3, Me.Acc, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.D1.Location = New System.Drawing.Point(1009, 155)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(336, 235)
        Me.D1.TabIndex = 78
        '
        'Label322
        '
        Me.Label322.AutoSize = True
        Me.Label322.Location = New System.Drawing.Point(987, 429)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(36, 13)
        Me.Label322.TabIndex = 77
        Me.Label322.Text = "Outgo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(1006, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "DOB"
        '
        'txtIrr
        '
        Me.txtIrr.Location = New System.Drawing.Point(1275, 426)
        Me.txtIrr.Name = "txtIrr"
        Me.txtIrr.Size = New System.Drawing.Size(71, 20)
        Me.txtIrr.TabIndex = 75
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(1001, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 74
        Me.Label16.Text = "Name"
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(1103, 15)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(199, 20)
        Me.txtName1.TabIndex = 73
        '
        'btnShowCashFlow
        '
        Me.btnShowCashFlow.Location = New System.Drawing.Point(1257, 400)
        Me.btnShowCashFlow.Name = "btnShowCashFlow"
        Me.btnShowCashFlow.Size = New System.Drawing.Size(143, 23)
        Me.btnShowCashFlow.TabIndex = 72
        Me.btnShowCashFlow.Text = "Show Cash Flow"
        Me.btnShowCashFlow.UseVisualStyleBackColor = True
        '
        'txtOutgoG1
        '
        Me.txtOutgoG1.Location = New System.Drawing.Point(1036, 425)
        Me.txtOutgoG1.Name = "txtOutgoG1"
        Me.txtOutgoG1.Size = New System.Drawing.Size(108, 20)
        Me.txtOutgoG1.TabIndex = 71
        '
        'txtDOB1
        '
        Me.txtDOB1.Location = New System.Drawing.Point(1076, 35)
        Me.txtDOB1.Name = "txtDOB1"
        Me.txtDOB1.Size = New System.Drawing.Size(132, 20)
        Me.txtDOB1.TabIndex = 70
        '
        'txtReceipts1
        '
        Me.txtReceipts1.Location = New System.Drawing.Point(1096, 458)
        Me.txtReceipts1.Name = "txtReceipts1"
        Me.txtReceipts1.Size = New System.Drawing.Size(100, 20)
        Me.txtReceipts1.TabIndex = 69
        '
        'txtOutgoN1
        '
        Me.txtOutgoN1.Location = New System.Drawing.Point(1150, 425)
        Me.txtOutgoN1.Name = "txtOutgoN1"
        Me.txtOutgoN1.Size = New System.Drawing.Size(102, 20)
        Me.txtOutgoN1.TabIndex = 68
        '
        'txtAge1
        '
        Me.txtAge1.Location = New System.Drawing.Point(1257, 35)
        Me.txtAge1.Name = "txtAge1"
        Me.txtAge1.Size = New System.Drawing.Size(58, 20)
        Me.txtAge1.TabIndex = 67
        '
        'txttitle1
        '
        Me.txttitle1.Location = New System.Drawing.Point(1057, 14)
        Me.txttitle1.Name = "txttitle1"
        Me.txttitle1.Size = New System.Drawing.Size(42, 20)
        Me.txttitle1.TabIndex = 66
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtToAge)
        Me.GroupBox1.Controls.Add(Me.txtInflationRate)
        Me.GroupBox1.Controls.Add(Me.ComboTaxRate)
        Me.GroupBox1.Controls.Add(Me.txtYlyCashReqd)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.btnFillCashFlowSheet)
        Me.GroupBox1.Controls.Add(Me.txtFromAge)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 139)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(795, 57)
        Me.GroupBox1.TabIndex = 84
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txttitle)
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.txtAge)
        Me.GroupBox2.Controls.Add(Me.ComboMM)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.ComboYYYY)
        Me.GroupBox2.Controls.Add(Me.ComboDD)
        Me.GroupBox2.Controls.Add(Me.txtDOB)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(789, 53)
        Me.GroupBox2.TabIndex = 85
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtChildName)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtChildAge)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 91)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(472, 49)
        Me.GroupBox3.TabIndex = 86
        Me.GroupBox3.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(268, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(341, 25)
        Me.Label17.TabIndex = 617
        Me.Label17.Text = "Higher Education And Marriage"
        '
        'GS06
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PowderBlue
        Me.ClientSize = New System.Drawing.Size(831, 566)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7222)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5222)
        Me.Controls.Add(Me.Label4222)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.Label322)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnCalAge)
        Me.Controls.Add(Me.ComboPlans)
        Me.Controls.Add(Me.txtIrr)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtName1)
        Me.Controls.Add(Me.btnShowCashFlow)
        Me.Controls.Add(Me.txtOutgoG1)
        Me.Controls.Add(Me.txtDOB1)
        Me.Controls.Add(Me.txtReceipts1)
        Me.Controls.Add(Me.txtOutgoN1)
        Me.Controls.Add(Me.txtAge1)
        Me.Controls.Add(Me.txttitle1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnCalSA)
        Me.Controls.Add(Me.DVG1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnUseHint)
        Me.Controls.Add(Me.txtTaxRate)
        Me.Controls.Add(Me.Label)
        Me.Controls.Add(Me.lblModify)
        Me.Controls.Add(Me.btnFindPlans)
        Me.Controls.Add(Me.btnBack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "GS06"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.DVG1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
