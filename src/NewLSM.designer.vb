Partial Class NewLSM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewLSM))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtVB = New System.Windows.Forms.TextBox()
        Me.txtPV = New System.Windows.Forms.TextBox()
        Me.txtSV = New System.Windows.Forms.TextBox()
        Me.txtLV = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MatValue = New System.Windows.Forms.Label()
        Me.txtMatValue = New System.Windows.Forms.TextBox()
        Me.Label622 = New System.Windows.Forms.Label()
        Me.txtSA = New System.Windows.Forms.TextBox()
        Me.Label6432 = New System.Windows.Forms.Label()
        Me.cmbLA179 = New System.Windows.Forms.ComboBox()
        Me.ComboMode = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmbStatusCode = New System.Windows.Forms.ComboBox()
        Me.cmbPolTerm = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbPPT = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPolicyNumber = New System.Windows.Forms.TextBox()
        Me.txtModalPremium = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.btnCal = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.FUPdate = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DOCdate = New System.Windows.Forms.DateTimePicker()
        Me.TodayDate = New System.Windows.Forms.DateTimePicker()
        Me.DOBdate = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbPlanCode = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.searchName = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.searchPolicy = New System.Windows.Forms.TextBox()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(516, 276)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Today"
        '
        'txtVB
        '
        Me.txtVB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVB.Enabled = False
        Me.txtVB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVB.Location = New System.Drawing.Point(168, 419)
        Me.txtVB.Name = "txtVB"
        Me.txtVB.Size = New System.Drawing.Size(100, 21)
        Me.txtVB.TabIndex = 4
        '
        'txtPV
        '
        Me.txtPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPV.Enabled = False
        Me.txtPV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPV.Location = New System.Drawing.Point(168, 445)
        Me.txtPV.Name = "txtPV"
        Me.txtPV.Size = New System.Drawing.Size(100, 21)
        Me.txtPV.TabIndex = 5
        '
        'txtSV
        '
        Me.txtSV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSV.Enabled = False
        Me.txtSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSV.Location = New System.Drawing.Point(386, 419)
        Me.txtSV.Name = "txtSV"
        Me.txtSV.Size = New System.Drawing.Size(100, 21)
        Me.txtSV.TabIndex = 6
        '
        'txtLV
        '
        Me.txtLV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLV.Enabled = False
        Me.txtLV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLV.Location = New System.Drawing.Point(386, 450)
        Me.txtLV.Name = "txtLV"
        Me.txtLV.Size = New System.Drawing.Size(100, 21)
        Me.txtLV.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(43, 417)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "VB"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(43, 448)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 17)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "PAID UP VALUE"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(274, 420)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 17)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Surrender Value"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(274, 450)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 17)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Loan Value"
        '
        'MatValue
        '
        Me.MatValue.AutoSize = True
        Me.MatValue.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MatValue.Location = New System.Drawing.Point(499, 421)
        Me.MatValue.Name = "MatValue"
        Me.MatValue.Size = New System.Drawing.Size(95, 17)
        Me.MatValue.TabIndex = 13
        Me.MatValue.Text = "Maturity Value"
        '
        'txtMatValue
        '
        Me.txtMatValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMatValue.Enabled = False
        Me.txtMatValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMatValue.Location = New System.Drawing.Point(607, 417)
        Me.txtMatValue.Name = "txtMatValue"
        Me.txtMatValue.Size = New System.Drawing.Size(100, 21)
        Me.txtMatValue.TabIndex = 12
        '
        'Label622
        '
        Me.Label622.AutoSize = True
        Me.Label622.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label622.Location = New System.Drawing.Point(351, 390)
        Me.Label622.Name = "Label622"
        Me.Label622.Size = New System.Drawing.Size(40, 17)
        Me.Label622.TabIndex = 18
        Me.Label622.Text = "DOB"
        '
        'txtSA
        '
        Me.txtSA.Location = New System.Drawing.Point(451, 311)
        Me.txtSA.Name = "txtSA"
        Me.txtSA.Size = New System.Drawing.Size(102, 20)
        Me.txtSA.TabIndex = 19
        '
        'Label6432
        '
        Me.Label6432.AutoSize = True
        Me.Label6432.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6432.Location = New System.Drawing.Point(407, 314)
        Me.Label6432.Name = "Label6432"
        Me.Label6432.Size = New System.Drawing.Size(27, 17)
        Me.Label6432.TabIndex = 20
        Me.Label6432.Text = "SA"
        '
        'cmbLA179
        '
        Me.cmbLA179.FormattingEnabled = True
        Me.cmbLA179.Location = New System.Drawing.Point(222, 388)
        Me.cmbLA179.Name = "cmbLA179"
        Me.cmbLA179.Size = New System.Drawing.Size(97, 21)
        Me.cmbLA179.TabIndex = 21
        '
        'ComboMode
        '
        Me.ComboMode.FormattingEnabled = True
        Me.ComboMode.Location = New System.Drawing.Point(784, 311)
        Me.ComboMode.Name = "ComboMode"
        Me.ComboMode.Size = New System.Drawing.Size(76, 21)
        Me.ComboMode.TabIndex = 22
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(252, 353)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 17)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "FUP"
        '
        'CmbStatusCode
        '
        Me.CmbStatusCode.FormattingEnabled = True
        Me.CmbStatusCode.Location = New System.Drawing.Point(462, 350)
        Me.CmbStatusCode.Name = "CmbStatusCode"
        Me.CmbStatusCode.Size = New System.Drawing.Size(91, 21)
        Me.CmbStatusCode.TabIndex = 41
        '
        'cmbPolTerm
        '
        Me.cmbPolTerm.FormattingEnabled = True
        Me.cmbPolTerm.Location = New System.Drawing.Point(237, 311)
        Me.cmbPolTerm.Name = "cmbPolTerm"
        Me.cmbPolTerm.Size = New System.Drawing.Size(44, 21)
        Me.cmbPolTerm.TabIndex = 43
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(181, 311)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 17)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Term"
        '
        'cmbPPT
        '
        Me.cmbPPT.FormattingEnabled = True
        Me.cmbPPT.Location = New System.Drawing.Point(342, 310)
        Me.cmbPPT.Name = "cmbPPT"
        Me.cmbPPT.Size = New System.Drawing.Size(44, 21)
        Me.cmbPPT.TabIndex = 45
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(295, 312)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 17)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "PPT"
        '
        'txtPolicyNumber
        '
        Me.txtPolicyNumber.Location = New System.Drawing.Point(98, 273)
        Me.txtPolicyNumber.Name = "txtPolicyNumber"
        Me.txtPolicyNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtPolicyNumber.TabIndex = 46
        '
        'txtModalPremium
        '
        Me.txtModalPremium.Location = New System.Drawing.Point(633, 314)
        Me.txtModalPremium.Name = "txtModalPremium"
        Me.txtModalPremium.Size = New System.Drawing.Size(100, 20)
        Me.txtModalPremium.TabIndex = 47
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(923, 63)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 13)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "Label6"
        '
        'D1
        '
        Me.D1.AllowUserToAddRows = False
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        Me.D1.Location = New System.Drawing.Point(8, 48)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(858, 206)
        Me.D1.TabIndex = 49
        '
        'btnCal
        '
        Me.btnCal.Location = New System.Drawing.Point(917, 37)
        Me.btnCal.Name = "btnCal"
        Me.btnCal.Size = New System.Drawing.Size(75, 23)
        Me.btnCal.TabIndex = 50
        Me.btnCal.Text = "Button1"
        Me.btnCal.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(914, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 13)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "Label6"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(566, 315)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 17)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Premium"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(737, 316)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 17)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "Mode"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(43, 311)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 17)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Plan"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(43, 274)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 17)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "PolNo"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(724, 438)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(136, 37)
        Me.Button2.TabIndex = 57
        Me.Button2.Text = "Calculate"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'FUPdate
        '
        Me.FUPdate.CustomFormat = "dd/MM/yyyy"
        Me.FUPdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FUPdate.Location = New System.Drawing.Point(297, 351)
        Me.FUPdate.Name = "FUPdate"
        Me.FUPdate.Size = New System.Drawing.Size(93, 20)
        Me.FUPdate.TabIndex = 61
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(43, 353)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 17)
        Me.Label14.TabIndex = 62
        Me.Label14.Text = "DOC"
        '
        'DOCdate
        '
        Me.DOCdate.CustomFormat = "dd/MM/yyyy"
        Me.DOCdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DOCdate.Location = New System.Drawing.Point(98, 351)
        Me.DOCdate.Name = "DOCdate"
        Me.DOCdate.Size = New System.Drawing.Size(93, 20)
        Me.DOCdate.TabIndex = 63
        '
        'TodayDate
        '
        Me.TodayDate.CustomFormat = "dd/MM/yyyy"
        Me.TodayDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TodayDate.Location = New System.Drawing.Point(576, 274)
        Me.TodayDate.Name = "TodayDate"
        Me.TodayDate.Size = New System.Drawing.Size(93, 20)
        Me.TodayDate.TabIndex = 64
        '
        'DOBdate
        '
        Me.DOBdate.CustomFormat = "dd/MM/yyyy"
        Me.DOBdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DOBdate.Location = New System.Drawing.Point(395, 387)
        Me.DOBdate.Name = "DOBdate"
        Me.DOBdate.Size = New System.Drawing.Size(93, 20)
        Me.DOBdate.TabIndex = 66
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(491, 390)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(242, 17)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = "(T.N. 165,T.N. 805,T.N. 808,T.N. 809)*"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(43, 391)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(139, 17)
        Me.Label17.TabIndex = 68
        Me.Label17.Text = "Loyalty Rate Plan 179"
        '
        'cmbPlanCode
        '
        Me.cmbPlanCode.Location = New System.Drawing.Point(98, 311)
        Me.cmbPlanCode.Name = "cmbPlanCode"
        Me.cmbPlanCode.Size = New System.Drawing.Size(53, 20)
        Me.cmbPlanCode.TabIndex = 69
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(410, 353)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 17)
        Me.Label18.TabIndex = 70
        Me.Label18.Text = "Status"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(246, 277)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 17)
        Me.Label19.TabIndex = 72
        Me.Label19.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(305, 275)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(183, 20)
        Me.txtName.TabIndex = 71
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(11, 23)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 17)
        Me.Label20.TabIndex = 74
        Me.Label20.Text = "Search By Name"
        '
        'searchName
        '
        Me.searchName.Location = New System.Drawing.Point(135, 22)
        Me.searchName.Name = "searchName"
        Me.searchName.Size = New System.Drawing.Size(183, 20)
        Me.searchName.TabIndex = 73
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(324, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(136, 17)
        Me.Label21.TabIndex = 76
        Me.Label21.Text = "Search By Policy No."
        '
        'searchPolicy
        '
        Me.searchPolicy.Location = New System.Drawing.Point(467, 20)
        Me.searchPolicy.Name = "searchPolicy"
        Me.searchPolicy.Size = New System.Drawing.Size(110, 20)
        Me.searchPolicy.TabIndex = 75
        '
        'Column1
        '
        Me.Column1.HeaderText = "Sr. No."
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "Policy Number"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 90
        '
        'Column3
        '
        Me.Column3.HeaderText = "Name"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 200
        '
        'Column4
        '
        Me.Column4.HeaderText = "Plan"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "Term"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 60
        '
        'Column6
        '
        Me.Column6.HeaderText = "PPT"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 60
        '
        'Column7
        '
        Me.Column7.HeaderText = "DOC"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 90
        '
        'Column8
        '
        Me.Column8.HeaderText = "FUP"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 90
        '
        'Column9
        '
        Me.Column9.HeaderText = "Sum Assured"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 80
        '
        'Column10
        '
        Me.Column10.HeaderText = "Status"
        Me.Column10.Name = "Column10"
        Me.Column10.Visible = False
        Me.Column10.Width = 80
        '
        'NewLSM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(872, 483)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.searchPolicy)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.searchName)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.cmbPlanCode)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.DOBdate)
        Me.Controls.Add(Me.TodayDate)
        Me.Controls.Add(Me.DOCdate)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.FUPdate)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnCal)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtModalPremium)
        Me.Controls.Add(Me.txtPolicyNumber)
        Me.Controls.Add(Me.cmbPPT)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbPolTerm)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CmbStatusCode)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboMode)
        Me.Controls.Add(Me.cmbLA179)
        Me.Controls.Add(Me.Label6432)
        Me.Controls.Add(Me.txtSA)
        Me.Controls.Add(Me.Label622)
        Me.Controls.Add(Me.MatValue)
        Me.Controls.Add(Me.txtMatValue)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLV)
        Me.Controls.Add(Me.txtSV)
        Me.Controls.Add(Me.txtPV)
        Me.Controls.Add(Me.txtVB)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "NewLSM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Loan Surrender Maturity"
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
