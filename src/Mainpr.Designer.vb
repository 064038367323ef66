Partial Class Mainpr
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mainpr))
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column13 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.D13 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CB_SO = New System.Windows.Forms.CheckBox()
        Me.CBirr = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBonusRate = New System.Windows.Forms.TextBox()
        Me.Lblprojectedbonusrate = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLBD = New System.Windows.Forms.TextBox()
        Me.txtNBD = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPrm = New System.Windows.Forms.TextBox()
        Me.RadioMat = New System.Windows.Forms.RadioButton()
        Me.txtMatAmt = New System.Windows.Forms.TextBox()
        Me.RadioPrm = New System.Windows.Forms.RadioButton()
        Me.txtSA = New System.Windows.Forms.TextBox()
        Me.RadioSA = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComboSetOption = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CBageExtraPrm = New System.Windows.Forms.CheckBox()
        Me.txtBDI = New System.Windows.Forms.TextBox()
        Me.chBDint = New System.Windows.Forms.CheckBox()
        Me.txtAgeExtraRate = New System.Windows.Forms.TextBox()
        Me.BtnShowPlans = New System.Windows.Forms.Button()
        Me.CB_ADVPrm = New System.Windows.Forms.CheckBox()
        Me.txtAdvPrm = New System.Windows.Forms.TextBox()
        Me.txtAdvPrmCount = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboMode = New System.Windows.Forms.ComboBox()
        Me.btnUP = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cmbTXR03 = New System.Windows.Forms.ComboBox()
        Me.txtIRR = New System.Windows.Forms.TextBox()
        Me.btnShowAddlFields = New System.Windows.Forms.Button()
        Me.txtBeneficiary = New System.Windows.Forms.ComboBox()
        Me.ComboBen = New System.Windows.Forms.ComboBox()
        Me.ComboNameTitle2 = New System.Windows.Forms.ComboBox()
        Me.lblMonths = New System.Windows.Forms.Label()
        Me.txtDBR = New System.Windows.Forms.TextBox()
        Me.txtLBD2 = New System.Windows.Forms.TextBox()
        Me.txtNBD2 = New System.Windows.Forms.TextBox()
        Me.txtEntryAge2 = New System.Windows.Forms.TextBox()
        Me.txtLA02CSRNO = New System.Windows.Forms.TextBox()
        Me.txtLA01CSRNO = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnWithdrawals = New System.Windows.Forms.Button()
        Me.ComboFundType = New System.Windows.Forms.ComboBox()
        Me.lblFundType = New System.Windows.Forms.Label()
        Me.btnAboutLA = New System.Windows.Forms.Button()
        Me.loyaltyPercentage = New System.Windows.Forms.Label()
        Me.MakeIRRVISIble = New System.Windows.Forms.Button()
        Me.txtLA2 = New System.Windows.Forms.TextBox()
        Me.txtLA = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtEntryAge = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPaymentOnDeath = New System.Windows.Forms.TextBox()
        Me.LblPaymentOnDeath = New System.Windows.Forms.Label()
        Me.ComboGoal = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LblSubsPrm = New System.Windows.Forms.Label()
        Me.txtSubsPrm = New System.Windows.Forms.TextBox()
        Me.txtLArate = New System.Windows.Forms.TextBox()
        Me.cbLA = New System.Windows.Forms.CheckBox()
        Me.CBIncludeFAB = New System.Windows.Forms.CheckBox()
        Me.TW01 = New System.Windows.Forms.TreeView()
        Me.ComboPPT = New System.Windows.Forms.ComboBox()
        Me.ComboPolTerm = New System.Windows.Forms.ComboBox()
        Me.txtFABrate = New System.Windows.Forms.TextBox()
        Me.txtPlanCode = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Column8 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hiderPanel = New System.Windows.Forms.Panel()
        Me.parda = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.ADDED = New System.Windows.Forms.Label()
        Me.txtDOB = New System.Windows.Forms.DateTimePicker()
        Me.txtDOB2 = New System.Windows.Forms.DateTimePicker()
        Me.txtDOC = New System.Windows.Forms.DateTimePicker()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtNameTitle1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label656 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SerTax = New System.Windows.Forms.CheckBox()
        Me.txtSerTax = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Comsex = New System.Windows.Forms.ComboBox()
        Me.Label61234 = New System.Windows.Forms.Label()
        Me.ComPlanSts = New System.Windows.Forms.ComboBox()
        Me.Label6343 = New System.Windows.Forms.Label()
        Me.ComboAnnuityType = New System.Windows.Forms.ComboBox()
        Me.gb818 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.txtH = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtQ = New System.Windows.Forms.TextBox()
        Me.txtM = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label6456 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.pensionType = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.parda.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gb818.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(528, 98)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 16)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "Mode"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22})
        Me.DataGridView1.Location = New System.Drawing.Point(6, 450)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(679, 109)
        Me.DataGridView1.TabIndex = 7
        '
        'Column13
        '
        Me.Column13.HeaderText = "Select"
        Me.Column13.Name = "Column13"
        Me.Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column13.Width = 50
        '
        'Column14
        '
        Me.Column14.HeaderText = "Plan"
        Me.Column14.Name = "Column14"
        Me.Column14.Width = 70
        '
        'Column15
        '
        Me.Column15.HeaderText = "S.A."
        Me.Column15.Name = "Column15"
        Me.Column15.Width = 60
        '
        'Column16
        '
        Me.Column16.HeaderText = "Yly"
        Me.Column16.Name = "Column16"
        Me.Column16.Width = 80
        '
        'Column17
        '
        Me.Column17.HeaderText = "Hyl"
        Me.Column17.Name = "Column17"
        Me.Column17.Width = 80
        '
        'Column18
        '
        Me.Column18.HeaderText = "Qly"
        Me.Column18.Name = "Column18"
        Me.Column18.Width = 80
        '
        'Column19
        '
        Me.Column19.HeaderText = "ECS"
        Me.Column19.Name = "Column19"
        Me.Column19.Width = 80
        '
        'Column20
        '
        Me.Column20.HeaderText = "Mly"
        Me.Column20.Name = "Column20"
        Me.Column20.Width = 80
        '
        'Column21
        '
        Me.Column21.HeaderText = "Sgl"
        Me.Column21.Name = "Column21"
        Me.Column21.Width = 80
        '
        'Column22
        '
        Me.Column22.HeaderText = "Code"
        Me.Column22.Name = "Column22"
        Me.Column22.Visible = False
        Me.Column22.Width = 50
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(688, 451)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 26)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "Add"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'D13
        '
        Me.D13.AllowUserToAddRows = False
        Me.D13.AllowUserToDeleteRows = False
        Me.D13.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D13.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.Column10, Me.Column11, Me.Column12, Me.DataGridViewCheckBoxColumn1})
        Me.D13.Location = New System.Drawing.Point(38, 294)
        Me.D13.Name = "D13"
        Me.D13.Size = New System.Drawing.Size(301, 112)
        Me.D13.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Plan Code / Terms"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Base Sum Assd"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Acc Sum Assd"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Term Sum Assd"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "CIR sum Assd"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 50
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Mode"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Premium"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 50
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "PSR 1"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 50
        '
        'Column10
        '
        Me.Column10.HeaderText = "PSR 2"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 50
        '
        'Column11
        '
        Me.Column11.HeaderText = "CSR NO"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 50
        '
        'Column12
        '
        Me.Column12.HeaderText = "Name"
        Me.Column12.Name = "Column12"
        Me.Column12.Width = 50
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Select"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 50
        '
        'CB_SO
        '
        Me.CB_SO.AutoSize = True
        Me.CB_SO.BackColor = System.Drawing.Color.Transparent
        Me.CB_SO.Enabled = False
        Me.CB_SO.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_SO.ForeColor = System.Drawing.Color.Maroon
        Me.CB_SO.Location = New System.Drawing.Point(14, 386)
        Me.CB_SO.Name = "CB_SO"
        Me.CB_SO.Size = New System.Drawing.Size(142, 20)
        Me.CB_SO.TabIndex = 52
        Me.CB_SO.Text = "Settlement Option"
        Me.CB_SO.UseVisualStyleBackColor = False
        '
        'CBirr
        '
        Me.CBirr.AutoSize = True
        Me.CBirr.BackColor = System.Drawing.Color.Transparent
        Me.CBirr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBirr.ForeColor = System.Drawing.Color.Maroon
        Me.CBirr.Location = New System.Drawing.Point(3, 482)
        Me.CBirr.Name = "CBirr"
        Me.CBirr.Size = New System.Drawing.Size(61, 20)
        Me.CBirr.TabIndex = 402
        Me.CBirr.Text = "I.R.R."
        Me.CBirr.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(120, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "D.O.C."
        '
        'txtBonusRate
        '
        Me.txtBonusRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBonusRate.Location = New System.Drawing.Point(167, 14)
        Me.txtBonusRate.Name = "txtBonusRate"
        Me.txtBonusRate.Size = New System.Drawing.Size(54, 21)
        Me.txtBonusRate.TabIndex = 1
        '
        'Lblprojectedbonusrate
        '
        Me.Lblprojectedbonusrate.AutoSize = True
        Me.Lblprojectedbonusrate.BackColor = System.Drawing.Color.Transparent
        Me.Lblprojectedbonusrate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblprojectedbonusrate.ForeColor = System.Drawing.Color.White
        Me.Lblprojectedbonusrate.Location = New System.Drawing.Point(14, 19)
        Me.Lblprojectedbonusrate.Name = "Lblprojectedbonusrate"
        Me.Lblprojectedbonusrate.Size = New System.Drawing.Size(80, 16)
        Me.Lblprojectedbonusrate.TabIndex = 0
        Me.Lblprojectedbonusrate.Text = "Bonus Rate"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(424, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 16)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "P.P.T."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(285, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 16)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Policy Term"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(650, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Age-LBD"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(526, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Age-NBD"
        '
        'txtLBD
        '
        Me.txtLBD.Location = New System.Drawing.Point(713, 43)
        Me.txtLBD.Name = "txtLBD"
        Me.txtLBD.ReadOnly = True
        Me.txtLBD.Size = New System.Drawing.Size(58, 20)
        Me.txtLBD.TabIndex = 27
        '
        'txtNBD
        '
        Me.txtNBD.Location = New System.Drawing.Point(588, 42)
        Me.txtNBD.Name = "txtNBD"
        Me.txtNBD.ReadOnly = True
        Me.txtNBD.Size = New System.Drawing.Size(59, 20)
        Me.txtNBD.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(286, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "D.O.B."
        '
        'txtPrm
        '
        Me.txtPrm.BackColor = System.Drawing.Color.White
        Me.txtPrm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrm.Location = New System.Drawing.Point(148, 49)
        Me.txtPrm.Name = "txtPrm"
        Me.txtPrm.Size = New System.Drawing.Size(81, 21)
        Me.txtPrm.TabIndex = 4
        '
        'RadioMat
        '
        Me.RadioMat.AutoSize = True
        Me.RadioMat.BackColor = System.Drawing.Color.Transparent
        Me.RadioMat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioMat.ForeColor = System.Drawing.Color.White
        Me.RadioMat.Location = New System.Drawing.Point(5, 76)
        Me.RadioMat.Name = "RadioMat"
        Me.RadioMat.Size = New System.Drawing.Size(77, 20)
        Me.RadioMat.TabIndex = 5
        Me.RadioMat.TabStop = True
        Me.RadioMat.Text = "Maturity"
        Me.RadioMat.UseVisualStyleBackColor = False
        '
        'txtMatAmt
        '
        Me.txtMatAmt.BackColor = System.Drawing.Color.White
        Me.txtMatAmt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMatAmt.Location = New System.Drawing.Point(148, 76)
        Me.txtMatAmt.Name = "txtMatAmt"
        Me.txtMatAmt.Size = New System.Drawing.Size(81, 21)
        Me.txtMatAmt.TabIndex = 0
        '
        'RadioPrm
        '
        Me.RadioPrm.AutoSize = True
        Me.RadioPrm.BackColor = System.Drawing.Color.Transparent
        Me.RadioPrm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioPrm.ForeColor = System.Drawing.Color.White
        Me.RadioPrm.Location = New System.Drawing.Point(5, 49)
        Me.RadioPrm.Name = "RadioPrm"
        Me.RadioPrm.Size = New System.Drawing.Size(84, 20)
        Me.RadioPrm.TabIndex = 3
        Me.RadioPrm.TabStop = True
        Me.RadioPrm.Text = "Premium"
        Me.RadioPrm.UseVisualStyleBackColor = False
        '
        'txtSA
        '
        Me.txtSA.BackColor = System.Drawing.Color.White
        Me.txtSA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSA.Location = New System.Drawing.Point(148, 21)
        Me.txtSA.Name = "txtSA"
        Me.txtSA.Size = New System.Drawing.Size(81, 21)
        Me.txtSA.TabIndex = 2
        '
        'RadioSA
        '
        Me.RadioSA.AutoSize = True
        Me.RadioSA.BackColor = System.Drawing.Color.Transparent
        Me.RadioSA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSA.ForeColor = System.Drawing.Color.White
        Me.RadioSA.Location = New System.Drawing.Point(6, 22)
        Me.RadioSA.Name = "RadioSA"
        Me.RadioSA.Size = New System.Drawing.Size(109, 20)
        Me.RadioSA.TabIndex = 1
        Me.RadioSA.TabStop = True
        Me.RadioSA.Text = "Sum Assured"
        Me.RadioSA.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.txtMatAmt)
        Me.GroupBox1.Controls.Add(Me.RadioMat)
        Me.GroupBox1.Controls.Add(Me.txtPrm)
        Me.GroupBox1.Controls.Add(Me.RadioPrm)
        Me.GroupBox1.Controls.Add(Me.txtSA)
        Me.GroupBox1.Controls.Add(Me.RadioSA)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(6, 124)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(242, 107)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Choose One Option"
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.White
        Me.ComboBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.ForeColor = System.Drawing.Color.Black
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(58, 94)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(224, 23)
        Me.ComboBox2.TabIndex = 8
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(621, 329)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(157, 26)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "Show Report"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.SteelBlue
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.ColumnHeadersVisible = False
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17})
        Me.DataGridView2.Location = New System.Drawing.Point(7, 562)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.Size = New System.Drawing.Size(678, 31)
        Me.DataGridView2.TabIndex = 463
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Select"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Plan"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 70
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "S.A."
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 60
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Yly"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 80
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Hyl"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 80
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Qly"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 80
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "ECS"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Width = 80
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Mly"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Width = 80
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Sgl"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Width = 80
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        Me.DataGridViewTextBoxColumn17.Width = 50
        '
        'ComboSetOption
        '
        Me.ComboSetOption.Enabled = False
        Me.ComboSetOption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSetOption.FormattingEnabled = True
        Me.ComboSetOption.Location = New System.Drawing.Point(174, 386)
        Me.ComboSetOption.Name = "ComboSetOption"
        Me.ComboSetOption.Size = New System.Drawing.Size(54, 23)
        Me.ComboSetOption.TabIndex = 50
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Maroon
        Me.Label15.Location = New System.Drawing.Point(38, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 16)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Adv.Prm."
        '
        'CBageExtraPrm
        '
        Me.CBageExtraPrm.AutoSize = True
        Me.CBageExtraPrm.BackColor = System.Drawing.Color.Transparent
        Me.CBageExtraPrm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBageExtraPrm.ForeColor = System.Drawing.Color.White
        Me.CBageExtraPrm.Location = New System.Drawing.Point(6, 95)
        Me.CBageExtraPrm.Name = "CBageExtraPrm"
        Me.CBageExtraPrm.Size = New System.Drawing.Size(89, 20)
        Me.CBageExtraPrm.TabIndex = 7
        Me.CBageExtraPrm.Text = "Age Extra"
        Me.CBageExtraPrm.UseVisualStyleBackColor = False
        '
        'txtBDI
        '
        Me.txtBDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBDI.Location = New System.Drawing.Point(188, 47)
        Me.txtBDI.Name = "txtBDI"
        Me.txtBDI.Size = New System.Drawing.Size(83, 21)
        Me.txtBDI.TabIndex = 5
        '
        'chBDint
        '
        Me.chBDint.AutoSize = True
        Me.chBDint.BackColor = System.Drawing.Color.Transparent
        Me.chBDint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chBDint.ForeColor = System.Drawing.Color.Maroon
        Me.chBDint.Location = New System.Drawing.Point(15, 50)
        Me.chBDint.Name = "chBDint"
        Me.chBDint.Size = New System.Drawing.Size(154, 20)
        Me.chBDint.TabIndex = 2
        Me.chBDint.Text = "Back Dating Interest"
        Me.chBDint.UseVisualStyleBackColor = False
        '
        'txtAgeExtraRate
        '
        Me.txtAgeExtraRate.Enabled = False
        Me.txtAgeExtraRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeExtraRate.Location = New System.Drawing.Point(167, 93)
        Me.txtAgeExtraRate.Name = "txtAgeExtraRate"
        Me.txtAgeExtraRate.ReadOnly = True
        Me.txtAgeExtraRate.Size = New System.Drawing.Size(54, 21)
        Me.txtAgeExtraRate.TabIndex = 8
        '
        'BtnShowPlans
        '
        Me.BtnShowPlans.BackColor = System.Drawing.Color.Transparent
        Me.BtnShowPlans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShowPlans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnShowPlans.ForeColor = System.Drawing.Color.Maroon
        Me.BtnShowPlans.Location = New System.Drawing.Point(1272, 142)
        Me.BtnShowPlans.Name = "BtnShowPlans"
        Me.BtnShowPlans.Size = New System.Drawing.Size(61, 27)
        Me.BtnShowPlans.TabIndex = 413
        Me.BtnShowPlans.Text = "Show Plans"
        Me.BtnShowPlans.UseVisualStyleBackColor = False
        '
        'CB_ADVPrm
        '
        Me.CB_ADVPrm.AutoSize = True
        Me.CB_ADVPrm.BackColor = System.Drawing.Color.Transparent
        Me.CB_ADVPrm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_ADVPrm.ForeColor = System.Drawing.Color.Maroon
        Me.CB_ADVPrm.Location = New System.Drawing.Point(16, 71)
        Me.CB_ADVPrm.Name = "CB_ADVPrm"
        Me.CB_ADVPrm.Size = New System.Drawing.Size(144, 20)
        Me.CB_ADVPrm.TabIndex = 3
        Me.CB_ADVPrm.Text = "Advance Premium"
        Me.CB_ADVPrm.UseVisualStyleBackColor = False
        '
        'txtAdvPrm
        '
        Me.txtAdvPrm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdvPrm.Location = New System.Drawing.Point(188, 73)
        Me.txtAdvPrm.Name = "txtAdvPrm"
        Me.txtAdvPrm.Size = New System.Drawing.Size(83, 21)
        Me.txtAdvPrm.TabIndex = 6
        '
        'txtAdvPrmCount
        '
        Me.txtAdvPrmCount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdvPrmCount.Location = New System.Drawing.Point(188, 1)
        Me.txtAdvPrmCount.Name = "txtAdvPrmCount"
        Me.txtAdvPrmCount.Size = New System.Drawing.Size(83, 21)
        Me.txtAdvPrmCount.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(652, 100)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 16)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Tax Rate"
        '
        'ComboMode
        '
        Me.ComboMode.BackColor = System.Drawing.Color.White
        Me.ComboMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboMode.FormattingEnabled = True
        Me.ComboMode.Items.AddRange(New Object() {"Y", "H", "Q", "M-ECS", "M-ORD        ", "Single"})
        Me.ComboMode.Location = New System.Drawing.Point(570, 94)
        Me.ComboMode.Name = "ComboMode"
        Me.ComboMode.Size = New System.Drawing.Size(82, 23)
        Me.ComboMode.TabIndex = 11
        '
        'btnUP
        '
        Me.btnUP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUP.Location = New System.Drawing.Point(1234, 206)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(70, 23)
        Me.btnUP.TabIndex = 455
        Me.btnUP.Text = "up"
        Me.btnUP.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(1239, 235)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(69, 25)
        Me.Button3.TabIndex = 454
        Me.Button3.Text = "down"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cmbTXR03
        '
        Me.cmbTXR03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTXR03.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTXR03.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTXR03.FormattingEnabled = True
        Me.cmbTXR03.Location = New System.Drawing.Point(713, 95)
        Me.cmbTXR03.Name = "cmbTXR03"
        Me.cmbTXR03.Size = New System.Drawing.Size(60, 23)
        Me.cmbTXR03.TabIndex = 12
        '
        'txtIRR
        '
        Me.txtIRR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIRR.Location = New System.Drawing.Point(76, 482)
        Me.txtIRR.Name = "txtIRR"
        Me.txtIRR.Size = New System.Drawing.Size(54, 21)
        Me.txtIRR.TabIndex = 422
        '
        'btnShowAddlFields
        '
        Me.btnShowAddlFields.BackColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.btnShowAddlFields.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowAddlFields.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowAddlFields.ForeColor = System.Drawing.Color.White
        Me.btnShowAddlFields.Location = New System.Drawing.Point(820, 338)
        Me.btnShowAddlFields.Name = "btnShowAddlFields"
        Me.btnShowAddlFields.Size = New System.Drawing.Size(275, 26)
        Me.btnShowAddlFields.TabIndex = 60
        Me.btnShowAddlFields.Text = "Addl. Fields"
        Me.btnShowAddlFields.UseVisualStyleBackColor = False
        '
        'txtBeneficiary
        '
        Me.txtBeneficiary.FormattingEnabled = True
        Me.txtBeneficiary.Items.AddRange(New Object() {"Self", "Family", "Self & Family"})
        Me.txtBeneficiary.Location = New System.Drawing.Point(1284, 226)
        Me.txtBeneficiary.Name = "txtBeneficiary"
        Me.txtBeneficiary.Size = New System.Drawing.Size(65, 21)
        Me.txtBeneficiary.TabIndex = 448
        '
        'ComboBen
        '
        Me.ComboBen.FormattingEnabled = True
        Me.ComboBen.Items.AddRange(New Object() {"MR", "MRS", "MISS.", "MAST."})
        Me.ComboBen.Location = New System.Drawing.Point(1293, 202)
        Me.ComboBen.Name = "ComboBen"
        Me.ComboBen.Size = New System.Drawing.Size(52, 21)
        Me.ComboBen.TabIndex = 447
        '
        'ComboNameTitle2
        '
        Me.ComboNameTitle2.BackColor = System.Drawing.Color.White
        Me.ComboNameTitle2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboNameTitle2.FormattingEnabled = True
        Me.ComboNameTitle2.Items.AddRange(New Object() {"MR.", "MRS.", "MISS.", "MAST."})
        Me.ComboNameTitle2.Location = New System.Drawing.Point(59, 67)
        Me.ComboNameTitle2.Name = "ComboNameTitle2"
        Me.ComboNameTitle2.Size = New System.Drawing.Size(55, 21)
        Me.ComboNameTitle2.TabIndex = 4
        '
        'lblMonths
        '
        Me.lblMonths.AutoSize = True
        Me.lblMonths.BackColor = System.Drawing.Color.Transparent
        Me.lblMonths.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonths.ForeColor = System.Drawing.Color.DarkRed
        Me.lblMonths.Location = New System.Drawing.Point(1093, 77)
        Me.lblMonths.Name = "lblMonths"
        Me.lblMonths.Size = New System.Drawing.Size(54, 16)
        Me.lblMonths.TabIndex = 69
        Me.lblMonths.Text = "months"
        '
        'txtDBR
        '
        Me.txtDBR.Location = New System.Drawing.Point(1048, 133)
        Me.txtDBR.Name = "txtDBR"
        Me.txtDBR.Size = New System.Drawing.Size(34, 20)
        Me.txtDBR.TabIndex = 64
        '
        'txtLBD2
        '
        Me.txtLBD2.Location = New System.Drawing.Point(713, 66)
        Me.txtLBD2.Name = "txtLBD2"
        Me.txtLBD2.ReadOnly = True
        Me.txtLBD2.Size = New System.Drawing.Size(59, 20)
        Me.txtLBD2.TabIndex = 28
        Me.txtLBD2.Visible = False
        '
        'txtNBD2
        '
        Me.txtNBD2.Location = New System.Drawing.Point(587, 68)
        Me.txtNBD2.Name = "txtNBD2"
        Me.txtNBD2.ReadOnly = True
        Me.txtNBD2.Size = New System.Drawing.Size(60, 20)
        Me.txtNBD2.TabIndex = 32
        Me.txtNBD2.Visible = False
        '
        'txtEntryAge2
        '
        Me.txtEntryAge2.BackColor = System.Drawing.Color.White
        Me.txtEntryAge2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntryAge2.Location = New System.Drawing.Point(469, 67)
        Me.txtEntryAge2.Name = "txtEntryAge2"
        Me.txtEntryAge2.Size = New System.Drawing.Size(55, 21)
        Me.txtEntryAge2.TabIndex = 7
        '
        'txtLA02CSRNO
        '
        Me.txtLA02CSRNO.BackColor = System.Drawing.Color.FloralWhite
        Me.txtLA02CSRNO.Location = New System.Drawing.Point(1239, 46)
        Me.txtLA02CSRNO.Name = "txtLA02CSRNO"
        Me.txtLA02CSRNO.ReadOnly = True
        Me.txtLA02CSRNO.Size = New System.Drawing.Size(38, 20)
        Me.txtLA02CSRNO.TabIndex = 431
        '
        'txtLA01CSRNO
        '
        Me.txtLA01CSRNO.BackColor = System.Drawing.Color.FloralWhite
        Me.txtLA01CSRNO.Enabled = False
        Me.txtLA01CSRNO.Location = New System.Drawing.Point(60, 11)
        Me.txtLA01CSRNO.Name = "txtLA01CSRNO"
        Me.txtLA01CSRNO.ReadOnly = True
        Me.txtLA01CSRNO.Size = New System.Drawing.Size(54, 20)
        Me.txtLA01CSRNO.TabIndex = 38
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(1231, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 13)
        Me.Label13.TabIndex = 429
        Me.Label13.Text = "CSR No"
        '
        'btnWithdrawals
        '
        Me.btnWithdrawals.BackColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.btnWithdrawals.BackgroundImage = CType(resources.GetObject("btnWithdrawals.BackgroundImage"), System.Drawing.Image)
        Me.btnWithdrawals.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnWithdrawals.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWithdrawals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWithdrawals.ForeColor = System.Drawing.Color.Maroon
        Me.btnWithdrawals.Location = New System.Drawing.Point(1102, 437)
        Me.btnWithdrawals.Name = "btnWithdrawals"
        Me.btnWithdrawals.Size = New System.Drawing.Size(92, 30)
        Me.btnWithdrawals.TabIndex = 70
        Me.btnWithdrawals.Text = "Withdrawals"
        Me.btnWithdrawals.UseVisualStyleBackColor = False
        '
        'ComboFundType
        '
        Me.ComboFundType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboFundType.FormattingEnabled = True
        Me.ComboFundType.Location = New System.Drawing.Point(939, 195)
        Me.ComboFundType.Name = "ComboFundType"
        Me.ComboFundType.Size = New System.Drawing.Size(83, 23)
        Me.ComboFundType.TabIndex = 66
        '
        'lblFundType
        '
        Me.lblFundType.AutoSize = True
        Me.lblFundType.BackColor = System.Drawing.Color.Transparent
        Me.lblFundType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFundType.ForeColor = System.Drawing.Color.DarkRed
        Me.lblFundType.Location = New System.Drawing.Point(817, 197)
        Me.lblFundType.Name = "lblFundType"
        Me.lblFundType.Size = New System.Drawing.Size(74, 16)
        Me.lblFundType.TabIndex = 59
        Me.lblFundType.Text = "Fund Type"
        '
        'btnAboutLA
        '
        Me.btnAboutLA.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnAboutLA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAboutLA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAboutLA.ForeColor = System.Drawing.Color.White
        Me.btnAboutLA.Location = New System.Drawing.Point(841, 128)
        Me.btnAboutLA.Name = "btnAboutLA"
        Me.btnAboutLA.Size = New System.Drawing.Size(50, 24)
        Me.btnAboutLA.TabIndex = 58
        Me.btnAboutLA.Text = "Loyalty Additions"
        Me.btnAboutLA.UseVisualStyleBackColor = False
        '
        'loyaltyPercentage
        '
        Me.loyaltyPercentage.AutoSize = True
        Me.loyaltyPercentage.BackColor = System.Drawing.Color.Transparent
        Me.loyaltyPercentage.Location = New System.Drawing.Point(121, 68)
        Me.loyaltyPercentage.Name = "loyaltyPercentage"
        Me.loyaltyPercentage.Size = New System.Drawing.Size(0, 16)
        Me.loyaltyPercentage.TabIndex = 5
        '
        'MakeIRRVISIble
        '
        Me.MakeIRRVISIble.BackColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.MakeIRRVISIble.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MakeIRRVISIble.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MakeIRRVISIble.ForeColor = System.Drawing.Color.White
        Me.MakeIRRVISIble.Location = New System.Drawing.Point(785, 391)
        Me.MakeIRRVISIble.Name = "MakeIRRVISIble"
        Me.MakeIRRVISIble.Size = New System.Drawing.Size(144, 26)
        Me.MakeIRRVISIble.TabIndex = 22
        Me.MakeIRRVISIble.Text = "IRR"
        Me.MakeIRRVISIble.UseVisualStyleBackColor = False
        '
        'txtLA2
        '
        Me.txtLA2.BackColor = System.Drawing.Color.White
        Me.txtLA2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLA2.Location = New System.Drawing.Point(118, 66)
        Me.txtLA2.Name = "txtLA2"
        Me.txtLA2.Size = New System.Drawing.Size(167, 21)
        Me.txtLA2.TabIndex = 5
        '
        'txtLA
        '
        Me.txtLA.BackColor = System.Drawing.Color.White
        Me.txtLA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLA.Location = New System.Drawing.Point(118, 38)
        Me.txtLA.Name = "txtLA"
        Me.txtLA.Size = New System.Drawing.Size(166, 21)
        Me.txtLA.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(8, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 16)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Name"
        '
        'txtEntryAge
        '
        Me.txtEntryAge.BackColor = System.Drawing.Color.White
        Me.txtEntryAge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntryAge.Location = New System.Drawing.Point(469, 41)
        Me.txtEntryAge.Name = "txtEntryAge"
        Me.txtEntryAge.Size = New System.Drawing.Size(55, 21)
        Me.txtEntryAge.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(434, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 16)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Age"
        '
        'txtPaymentOnDeath
        '
        Me.txtPaymentOnDeath.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaymentOnDeath.Location = New System.Drawing.Point(939, 266)
        Me.txtPaymentOnDeath.Name = "txtPaymentOnDeath"
        Me.txtPaymentOnDeath.Size = New System.Drawing.Size(83, 21)
        Me.txtPaymentOnDeath.TabIndex = 68
        '
        'LblPaymentOnDeath
        '
        Me.LblPaymentOnDeath.AutoSize = True
        Me.LblPaymentOnDeath.BackColor = System.Drawing.Color.Transparent
        Me.LblPaymentOnDeath.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPaymentOnDeath.ForeColor = System.Drawing.Color.DarkRed
        Me.LblPaymentOnDeath.Location = New System.Drawing.Point(748, 271)
        Me.LblPaymentOnDeath.Name = "LblPaymentOnDeath"
        Me.LblPaymentOnDeath.Size = New System.Drawing.Size(127, 16)
        Me.LblPaymentOnDeath.TabIndex = 24
        Me.LblPaymentOnDeath.Text = "Payment On Death"
        '
        'ComboGoal
        '
        Me.ComboGoal.FormattingEnabled = True
        Me.ComboGoal.Location = New System.Drawing.Point(1295, 175)
        Me.ComboGoal.Name = "ComboGoal"
        Me.ComboGoal.Size = New System.Drawing.Size(45, 21)
        Me.ComboGoal.TabIndex = 421
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(1267, 205)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 13)
        Me.Label8.TabIndex = 420
        Me.Label8.Text = "for"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(1260, 178)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 419
        Me.Label10.Text = "Goal/Purpose"
        '
        'LblSubsPrm
        '
        Me.LblSubsPrm.AutoSize = True
        Me.LblSubsPrm.BackColor = System.Drawing.Color.Transparent
        Me.LblSubsPrm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSubsPrm.ForeColor = System.Drawing.Color.DarkRed
        Me.LblSubsPrm.Location = New System.Drawing.Point(764, 237)
        Me.LblSubsPrm.Name = "LblSubsPrm"
        Me.LblSubsPrm.Size = New System.Drawing.Size(145, 16)
        Me.LblSubsPrm.TabIndex = 25
        Me.LblSubsPrm.Text = "Subsequent Premium"
        '
        'txtSubsPrm
        '
        Me.txtSubsPrm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubsPrm.Location = New System.Drawing.Point(939, 235)
        Me.txtSubsPrm.Name = "txtSubsPrm"
        Me.txtSubsPrm.Size = New System.Drawing.Size(83, 21)
        Me.txtSubsPrm.TabIndex = 67
        '
        'txtLArate
        '
        Me.txtLArate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLArate.Location = New System.Drawing.Point(167, 66)
        Me.txtLArate.Name = "txtLArate"
        Me.txtLArate.Size = New System.Drawing.Size(54, 21)
        Me.txtLArate.TabIndex = 6
        '
        'cbLA
        '
        Me.cbLA.AutoSize = True
        Me.cbLA.BackColor = System.Drawing.Color.Transparent
        Me.cbLA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLA.ForeColor = System.Drawing.Color.White
        Me.cbLA.Location = New System.Drawing.Point(6, 69)
        Me.cbLA.Name = "cbLA"
        Me.cbLA.Size = New System.Drawing.Size(77, 20)
        Me.cbLA.TabIndex = 4
        Me.cbLA.Text = "Loyalty "
        Me.cbLA.UseVisualStyleBackColor = False
        '
        'CBIncludeFAB
        '
        Me.CBIncludeFAB.AutoSize = True
        Me.CBIncludeFAB.BackColor = System.Drawing.Color.Transparent
        Me.CBIncludeFAB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBIncludeFAB.ForeColor = System.Drawing.Color.White
        Me.CBIncludeFAB.Location = New System.Drawing.Point(6, 45)
        Me.CBIncludeFAB.Name = "CBIncludeFAB"
        Me.CBIncludeFAB.Size = New System.Drawing.Size(124, 20)
        Me.CBIncludeFAB.TabIndex = 2
        Me.CBIncludeFAB.Text = "Terminal Addn."
        Me.CBIncludeFAB.UseVisualStyleBackColor = False
        '
        'TW01
        '
        Me.TW01.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TW01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TW01.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.TW01.Location = New System.Drawing.Point(1306, 140)
        Me.TW01.Name = "TW01"
        Me.TW01.Size = New System.Drawing.Size(26, 20)
        Me.TW01.TabIndex = 412
        '
        'ComboPPT
        '
        Me.ComboPPT.BackColor = System.Drawing.Color.White
        Me.ComboPPT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPPT.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboPPT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboPPT.FormattingEnabled = True
        Me.ComboPPT.Location = New System.Drawing.Point(469, 94)
        Me.ComboPPT.Name = "ComboPPT"
        Me.ComboPPT.Size = New System.Drawing.Size(55, 23)
        Me.ComboPPT.TabIndex = 10
        '
        'ComboPolTerm
        '
        Me.ComboPolTerm.BackColor = System.Drawing.Color.White
        Me.ComboPolTerm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPolTerm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboPolTerm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboPolTerm.FormattingEnabled = True
        Me.ComboPolTerm.Location = New System.Drawing.Point(369, 94)
        Me.ComboPolTerm.Name = "ComboPolTerm"
        Me.ComboPolTerm.Size = New System.Drawing.Size(52, 23)
        Me.ComboPolTerm.TabIndex = 9
        '
        'txtFABrate
        '
        Me.txtFABrate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFABrate.Location = New System.Drawing.Point(167, 41)
        Me.txtFABrate.Name = "txtFABrate"
        Me.txtFABrate.Size = New System.Drawing.Size(54, 21)
        Me.txtFABrate.TabIndex = 3
        '
        'txtPlanCode
        '
        Me.txtPlanCode.BackColor = System.Drawing.Color.FloralWhite
        Me.txtPlanCode.Location = New System.Drawing.Point(785, 387)
        Me.txtPlanCode.Name = "txtPlanCode"
        Me.txtPlanCode.Size = New System.Drawing.Size(187, 20)
        Me.txtPlanCode.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(9, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 16)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Plan"
        '
        'btnCalculate
        '
        Me.btnCalculate.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnCalculate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalculate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalculate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalculate.ForeColor = System.Drawing.Color.White
        Me.btnCalculate.Location = New System.Drawing.Point(249, 331)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(157, 26)
        Me.btnCalculate.TabIndex = 15
        Me.btnCalculate.Text = "Calculate Premium"
        Me.btnCalculate.UseVisualStyleBackColor = False
        '
        'D1
        '
        Me.D1.AllowUserToAddRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        Me.D1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.D1.BackgroundColor = System.Drawing.Color.White
        Me.D1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.D1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column8, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column9})
        Me.D1.GridColor = System.Drawing.Color.Black
        Me.D1.Location = New System.Drawing.Point(250, 122)
        Me.D1.Name = "D1"
        Me.D1.RowHeadersVisible = False
        Me.D1.Size = New System.Drawing.Size(530, 224)
        Me.D1.TabIndex = 53
        '
        'Column8
        '
        Me.Column8.HeaderText = "Select"
        Me.Column8.Name = "Column8"
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column8.Width = 45
        '
        'Column1
        '
        Me.Column1.HeaderText = "Risk Cover "
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'Column2
        '
        Me.Column2.HeaderText = "Sum Assured"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 60
        '
        'Column3
        '
        Me.Column3.HeaderText = "Yearly"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 60
        '
        'Column4
        '
        Me.Column4.HeaderText = "Half Yly"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "Quarterly"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 60
        '
        'Column6
        '
        Me.Column6.HeaderText = "ECS/SSS"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 60
        '
        'Column7
        '
        Me.Column7.HeaderText = "Monthly"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 60
        '
        'Column9
        '
        Me.Column9.HeaderText = "Single"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 60
        '
        'hiderPanel
        '
        Me.hiderPanel.Location = New System.Drawing.Point(619, -41)
        Me.hiderPanel.Name = "hiderPanel"
        Me.hiderPanel.Size = New System.Drawing.Size(82, 19)
        Me.hiderPanel.TabIndex = 449
        '
        'parda
        '
        Me.parda.BackColor = System.Drawing.Color.Transparent
        Me.parda.Controls.Add(Me.txtAdvPrmCount)
        Me.parda.Controls.Add(Me.Button7)
        Me.parda.Controls.Add(Me.Label15)
        Me.parda.Controls.Add(Me.txtBDI)
        Me.parda.Controls.Add(Me.chBDint)
        Me.parda.Controls.Add(Me.CB_ADVPrm)
        Me.parda.Controls.Add(Me.txtAdvPrm)
        Me.parda.Location = New System.Drawing.Point(789, 8)
        Me.parda.Name = "parda"
        Me.parda.Size = New System.Drawing.Size(290, 104)
        Me.parda.TabIndex = 56
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(18, 22)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(164, 22)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "Existing Question"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(1277, 253)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(68, 23)
        Me.btnNext.TabIndex = 452
        Me.btnNext.Text = "Next"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'ADDED
        '
        Me.ADDED.AutoSize = True
        Me.ADDED.BackColor = System.Drawing.Color.Transparent
        Me.ADDED.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDED.ForeColor = System.Drawing.Color.Maroon
        Me.ADDED.Location = New System.Drawing.Point(308, 433)
        Me.ADDED.Name = "ADDED"
        Me.ADDED.Size = New System.Drawing.Size(100, 16)
        Me.ADDED.TabIndex = 20
        Me.ADDED.Text = "ADDED PLANS"
        '
        'txtDOB
        '
        Me.txtDOB.CustomFormat = "dd/MM/yyyy"
        Me.txtDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDOB.Location = New System.Drawing.Point(334, 42)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(97, 20)
        Me.txtDOB.TabIndex = 2
        '
        'txtDOB2
        '
        Me.txtDOB2.CustomFormat = "dd/MM/yyyy"
        Me.txtDOB2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDOB2.Location = New System.Drawing.Point(335, 69)
        Me.txtDOB2.Name = "txtDOB2"
        Me.txtDOB2.Size = New System.Drawing.Size(97, 20)
        Me.txtDOB2.TabIndex = 6
        '
        'txtDOC
        '
        Me.txtDOC.CustomFormat = "dd/MM/yyyy"
        Me.txtDOC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDOC.Location = New System.Drawing.Point(174, 11)
        Me.txtDOC.Name = "txtDOC"
        Me.txtDOC.Size = New System.Drawing.Size(97, 20)
        Me.txtDOC.TabIndex = 40
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(691, 533)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(82, 26)
        Me.Button6.TabIndex = 484
        Me.Button6.Text = "Delete"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.DataGridView3.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn3, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26})
        Me.DataGridView3.Location = New System.Drawing.Point(-687, 365)
        Me.DataGridView3.Name = "DataGridView3"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.Size = New System.Drawing.Size(672, 109)
        Me.DataGridView3.TabIndex = 485
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.HeaderText = "Select"
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn3.Width = 50
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "Plan"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Width = 70
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "S.A."
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Width = 60
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Yly"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Width = 80
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Hyl"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Width = 80
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Qly"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Width = 80
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "ECS"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Width = 80
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "Mly"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Width = 80
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Sgl"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Width = 80
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Visible = False
        Me.DataGridViewTextBoxColumn26.Width = 50
        '
        'txtNameTitle1
        '
        Me.txtNameTitle1.BackColor = System.Drawing.Color.White
        Me.txtNameTitle1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.txtNameTitle1.FormattingEnabled = True
        Me.txtNameTitle1.Items.AddRange(New Object() {"MR.", "MRS.", "MISS.", "MAST."})
        Me.txtNameTitle1.Location = New System.Drawing.Point(60, 39)
        Me.txtNameTitle1.Name = "txtNameTitle1"
        Me.txtNameTitle1.Size = New System.Drawing.Size(54, 21)
        Me.txtNameTitle1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.txtBonusRate)
        Me.GroupBox2.Controls.Add(Me.CBIncludeFAB)
        Me.GroupBox2.Controls.Add(Me.txtFABrate)
        Me.GroupBox2.Controls.Add(Me.cbLA)
        Me.GroupBox2.Controls.Add(Me.txtLArate)
        Me.GroupBox2.Controls.Add(Me.Lblprojectedbonusrate)
        Me.GroupBox2.Controls.Add(Me.CBageExtraPrm)
        Me.GroupBox2.Controls.Add(Me.txtAgeExtraRate)
        Me.GroupBox2.Controls.Add(Me.loyaltyPercentage)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(10, 234)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(238, 121)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Other Option"
        '
        'Label656
        '
        Me.Label656.AutoSize = True
        Me.Label656.BackColor = System.Drawing.Color.Transparent
        Me.Label656.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label656.ForeColor = System.Drawing.Color.Maroon
        Me.Label656.Location = New System.Drawing.Point(9, 12)
        Me.Label656.Name = "Label656"
        Me.Label656.Size = New System.Drawing.Size(43, 16)
        Me.Label656.TabIndex = 35
        Me.Label656.Text = "Q. ID."
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(779, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(244, 627)
        Me.Panel1.TabIndex = 26
        '
        'SerTax
        '
        Me.SerTax.AutoSize = True
        Me.SerTax.BackColor = System.Drawing.Color.Transparent
        Me.SerTax.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerTax.ForeColor = System.Drawing.Color.Maroon
        Me.SerTax.Location = New System.Drawing.Point(15, 361)
        Me.SerTax.Name = "SerTax"
        Me.SerTax.Size = New System.Drawing.Size(102, 20)
        Me.SerTax.TabIndex = 51
        Me.SerTax.Text = "Service Tax"
        Me.SerTax.UseVisualStyleBackColor = False
        '
        'txtSerTax
        '
        Me.txtSerTax.Enabled = False
        Me.txtSerTax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerTax.Location = New System.Drawing.Point(174, 361)
        Me.txtSerTax.Name = "txtSerTax"
        Me.txtSerTax.ReadOnly = True
        Me.txtSerTax.Size = New System.Drawing.Size(54, 21)
        Me.txtSerTax.TabIndex = 49
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(797, 21)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 57
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CBirr)
        Me.Panel2.Controls.Add(Me.txtIRR)
        Me.Panel2.Controls.Add(Me.D13)
        Me.Panel2.Location = New System.Drawing.Point(1062, 195)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(104, 134)
        Me.Panel2.TabIndex = 65
        '
        'Comsex
        '
        Me.Comsex.BackColor = System.Drawing.Color.White
        Me.Comsex.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Comsex.FormattingEnabled = True
        Me.Comsex.Items.AddRange(New Object() {"Male", "Female"})
        Me.Comsex.Location = New System.Drawing.Point(335, 11)
        Me.Comsex.Name = "Comsex"
        Me.Comsex.Size = New System.Drawing.Size(73, 21)
        Me.Comsex.TabIndex = 42
        '
        'Label61234
        '
        Me.Label61234.AutoSize = True
        Me.Label61234.BackColor = System.Drawing.Color.Transparent
        Me.Label61234.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61234.ForeColor = System.Drawing.Color.Maroon
        Me.Label61234.Location = New System.Drawing.Point(286, 13)
        Me.Label61234.Name = "Label61234"
        Me.Label61234.Size = New System.Drawing.Size(33, 16)
        Me.Label61234.TabIndex = 41
        Me.Label61234.Text = "Sex"
        '
        'ComPlanSts
        '
        Me.ComPlanSts.BackColor = System.Drawing.Color.White
        Me.ComPlanSts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComPlanSts.FormattingEnabled = True
        Me.ComPlanSts.Items.AddRange(New Object() {"Closed Plans"})
        Me.ComPlanSts.Location = New System.Drawing.Point(539, -26)
        Me.ComPlanSts.Name = "ComPlanSts"
        Me.ComPlanSts.Size = New System.Drawing.Size(113, 21)
        Me.ComPlanSts.TabIndex = 44
        '
        'Label6343
        '
        Me.Label6343.AutoSize = True
        Me.Label6343.BackColor = System.Drawing.Color.Transparent
        Me.Label6343.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6343.ForeColor = System.Drawing.Color.Maroon
        Me.Label6343.Location = New System.Drawing.Point(447, -23)
        Me.Label6343.Name = "Label6343"
        Me.Label6343.Size = New System.Drawing.Size(86, 16)
        Me.Label6343.TabIndex = 43
        Me.Label6343.Text = "Plans Status"
        '
        'ComboAnnuityType
        '
        Me.ComboAnnuityType.BackColor = System.Drawing.Color.White
        Me.ComboAnnuityType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAnnuityType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboAnnuityType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboAnnuityType.FormattingEnabled = True
        Me.ComboAnnuityType.Items.AddRange(New Object() {"Please Select Annuity", "1. Life Annuity", "2. For 5 Years Certain and Life thereafter", "3. For 10 Years Certain and Life thereafter", "4. For 15 Years Certain and Life thereafter", "5. For 20 Years Certain and Life thereafter", "6. Life Annuity with return of Purchase Price", "7. Life Annuity increasing @ 3% per year", "8. Jt. Life Last Survivor with 50% for Spouse after  death of annuitant", "9. Jt. Life Last Survivor with 100% for Spouse after death of annuitant", "10. Jt. Life Last Survivor with 100% for Spouse after death of annuitant With Return of Purchase Price on death of last survivor."})
        Me.ComboAnnuityType.Location = New System.Drawing.Point(12, 19)
        Me.ComboAnnuityType.Name = "ComboAnnuityType"
        Me.ComboAnnuityType.Size = New System.Drawing.Size(512, 23)
        Me.ComboAnnuityType.TabIndex = 0
        Me.ComboAnnuityType.Tag = ""
        '
        'gb818
        '
        Me.gb818.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.gb818.Controls.Add(Me.Label20)
        Me.gb818.Controls.Add(Me.txtY)
        Me.gb818.Controls.Add(Me.txtH)
        Me.gb818.Controls.Add(Me.Label17)
        Me.gb818.Controls.Add(Me.txtQ)
        Me.gb818.Controls.Add(Me.txtM)
        Me.gb818.Controls.Add(Me.Label19)
        Me.gb818.Controls.Add(Me.Label18)
        Me.gb818.Controls.Add(Me.Label6456)
        Me.gb818.Controls.Add(Me.ComboAnnuityType)
        Me.gb818.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gb818.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb818.ForeColor = System.Drawing.Color.White
        Me.gb818.Location = New System.Drawing.Point(247, 353)
        Me.gb818.Name = "gb818"
        Me.gb818.Size = New System.Drawing.Size(530, 73)
        Me.gb818.TabIndex = 19
        Me.gb818.TabStop = False
        Me.gb818.Text = "Annuity Type:"
        Me.gb818.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(4, 47)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 16)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Annuity Rs. :"
        '
        'txtY
        '
        Me.txtY.BackColor = System.Drawing.Color.White
        Me.txtY.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtY.Location = New System.Drawing.Point(141, 45)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(81, 21)
        Me.txtY.TabIndex = 3
        '
        'txtH
        '
        Me.txtH.BackColor = System.Drawing.Color.White
        Me.txtH.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtH.Location = New System.Drawing.Point(246, 45)
        Me.txtH.Name = "txtH"
        Me.txtH.Size = New System.Drawing.Size(81, 21)
        Me.txtH.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(221, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 16)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Hly"
        '
        'txtQ
        '
        Me.txtQ.BackColor = System.Drawing.Color.White
        Me.txtQ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQ.Location = New System.Drawing.Point(350, 45)
        Me.txtQ.Name = "txtQ"
        Me.txtQ.Size = New System.Drawing.Size(75, 21)
        Me.txtQ.TabIndex = 6
        '
        'txtM
        '
        Me.txtM.BackColor = System.Drawing.Color.White
        Me.txtM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtM.Location = New System.Drawing.Point(450, 45)
        Me.txtM.Name = "txtM"
        Me.txtM.Size = New System.Drawing.Size(70, 21)
        Me.txtM.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(424, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 16)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Mly"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(325, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 16)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "Qly"
        '
        'Label6456
        '
        Me.Label6456.AutoSize = True
        Me.Label6456.BackColor = System.Drawing.Color.Transparent
        Me.Label6456.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6456.ForeColor = System.Drawing.Color.White
        Me.Label6456.Location = New System.Drawing.Point(117, 47)
        Me.Label6456.Name = "Label6456"
        Me.Label6456.Size = New System.Drawing.Size(27, 16)
        Me.Label6456.TabIndex = 2
        Me.Label6456.Text = "Yly"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(529, 330)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(84, 26)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "Comm."
        Me.Button5.UseVisualStyleBackColor = False
        '
        'pensionType
        '
        Me.pensionType.AutoSize = True
        Me.pensionType.ForeColor = System.Drawing.Color.Black
        Me.pensionType.Location = New System.Drawing.Point(806, 18)
        Me.pensionType.Name = "pensionType"
        Me.pensionType.Size = New System.Drawing.Size(39, 13)
        Me.pensionType.TabIndex = 55
        Me.pensionType.Text = "Label6"
        '
        'Mainpr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(790, 432)
        Me.Controls.Add(Me.pensionType)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.gb818)
        Me.Controls.Add(Me.Label6343)
        Me.Controls.Add(Me.ComPlanSts)
        Me.Controls.Add(Me.Label61234)
        Me.Controls.Add(Me.Comsex)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtSerTax)
        Me.Controls.Add(Me.SerTax)
        Me.Controls.Add(Me.ComboMode)
        Me.Controls.Add(Me.txtNBD)
        Me.Controls.Add(Me.txtLBD)
        Me.Controls.Add(Me.Label656)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtNameTitle1)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.txtDOC)
        Me.Controls.Add(Me.txtDOB2)
        Me.Controls.Add(Me.txtDOB)
        Me.Controls.Add(Me.ADDED)
        Me.Controls.Add(Me.cmbTXR03)
        Me.Controls.Add(Me.ComboPolTerm)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CB_SO)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.ComboSetOption)
        Me.Controls.Add(Me.BtnShowPlans)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.btnUP)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btnShowAddlFields)
        Me.Controls.Add(Me.txtBeneficiary)
        Me.Controls.Add(Me.ComboBen)
        Me.Controls.Add(Me.ComboNameTitle2)
        Me.Controls.Add(Me.lblMonths)
        Me.Controls.Add(Me.txtDBR)
        Me.Controls.Add(Me.txtLBD2)
        Me.Controls.Add(Me.txtNBD2)
        Me.Controls.Add(Me.txtEntryAge2)
        Me.Controls.Add(Me.txtLA02CSRNO)
        Me.Controls.Add(Me.txtLA01CSRNO)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnWithdrawals)
        Me.Controls.Add(Me.ComboFundType)
        Me.Controls.Add(Me.lblFundType)
        Me.Controls.Add(Me.btnAboutLA)
        Me.Controls.Add(Me.MakeIRRVISIble)
        Me.Controls.Add(Me.txtLA2)
        Me.Controls.Add(Me.txtLA)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtEntryAge)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPaymentOnDeath)
        Me.Controls.Add(Me.ComboGoal)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtSubsPrm)
        Me.Controls.Add(Me.TW01)
        Me.Controls.Add(Me.ComboPPT)
        Me.Controls.Add(Me.txtPlanCode)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.hiderPanel)
        Me.Controls.Add(Me.parda)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.LblSubsPrm)
        Me.Controls.Add(Me.LblPaymentOnDeath)
        Me.Controls.Add(Me.Button2)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Mainpr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.parda.ResumeLayout(False)
        Me.parda.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gb818.ResumeLayout(False)
        Me.gb818.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
