Partial Class NewSelfMixPlan
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.MatValShow = New System.Windows.Forms.CheckBox()
        Me.txtTSA = New System.Windows.Forms.TextBox()
        Me.txtTY = New System.Windows.Forms.TextBox()
        Me.txtTS = New System.Windows.Forms.TextBox()
        Me.txtGTotal = New System.Windows.Forms.TextBox()
        Me.txtPlan = New System.Windows.Forms.TextBox()
        Me.txttitle = New System.Windows.Forms.ComboBox()
        Me.DOB = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNane = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAge = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label656 = New System.Windows.Forms.Label()
        Me.QID = New System.Windows.Forms.TextBox()
        Me.CbPlan = New System.Windows.Forms.ComboBox()
        Me.CbMode = New System.Windows.Forms.ComboBox()
        Me.ComboTRH = New System.Windows.Forms.ComboBox()
        Me.CbTerm = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CbPPT = New System.Windows.Forms.ComboBox()
        Me.DOC = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBonus = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFAB = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLoyal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtMat = New System.Windows.Forms.TextBox()
        Me.RadioMat = New System.Windows.Forms.RadioButton()
        Me.txtPrm = New System.Windows.Forms.TextBox()
        Me.RadioPrm = New System.Windows.Forms.RadioButton()
        Me.txtSA = New System.Windows.Forms.TextBox()
        Me.RadioSA = New System.Windows.Forms.RadioButton()
        Me.CbSetOp = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.PnelReturn = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnAnnuty = New System.Windows.Forms.Button()
        Me.txtAnnuity = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtAgeExtraRate = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtSglAD = New System.Windows.Forms.TextBox()
        Me.txtEcsAD = New System.Windows.Forms.TextBox()
        Me.txtQlyAD = New System.Windows.Forms.TextBox()
        Me.txtHlyAD = New System.Windows.Forms.TextBox()
        Me.txtYlyAD = New System.Windows.Forms.TextBox()
        Me.txtSaAD = New System.Windows.Forms.TextBox()
        Me.CheckADSA = New System.Windows.Forms.CheckBox()
        Me.CirPanel = New System.Windows.Forms.Panel()
        Me.txtEcsCIR = New System.Windows.Forms.TextBox()
        Me.CheckCirSA = New System.Windows.Forms.CheckBox()
        Me.txtSaCIR = New System.Windows.Forms.TextBox()
        Me.txtYlyCIR = New System.Windows.Forms.TextBox()
        Me.txtHlyCIR = New System.Windows.Forms.TextBox()
        Me.txtQlyCIR = New System.Windows.Forms.TextBox()
        Me.txtSglCIR = New System.Windows.Forms.TextBox()
        Me.txtSglPWB = New System.Windows.Forms.TextBox()
        Me.txtEcsPWB = New System.Windows.Forms.TextBox()
        Me.txtQlyPWB = New System.Windows.Forms.TextBox()
        Me.txtHlyPWB = New System.Windows.Forms.TextBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.txtYlyPWB = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CheckPWB = New System.Windows.Forms.CheckBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtSglST = New System.Windows.Forms.TextBox()
        Me.txtEcsST = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.txtQlyST = New System.Windows.Forms.TextBox()
        Me.txtHlyST = New System.Windows.Forms.TextBox()
        Me.txtYlyST = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtSglTotal = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtSglAE = New System.Windows.Forms.TextBox()
        Me.txtSglTR = New System.Windows.Forms.TextBox()
        Me.txtSglASA = New System.Windows.Forms.TextBox()
        Me.txtSglBSA = New System.Windows.Forms.TextBox()
        Me.txtEcsTotal = New System.Windows.Forms.TextBox()
        Me.txtEcsAE = New System.Windows.Forms.TextBox()
        Me.txtEcsTR = New System.Windows.Forms.TextBox()
        Me.txtEcsASA = New System.Windows.Forms.TextBox()
        Me.txtEcsBSA = New System.Windows.Forms.TextBox()
        Me.txtQlyTotal = New System.Windows.Forms.TextBox()
        Me.txtQlyAE = New System.Windows.Forms.TextBox()
        Me.txtQlyTR = New System.Windows.Forms.TextBox()
        Me.txtQlyASA = New System.Windows.Forms.TextBox()
        Me.txtQlyBSA = New System.Windows.Forms.TextBox()
        Me.txtHlyTotal = New System.Windows.Forms.TextBox()
        Me.txtHlyAE = New System.Windows.Forms.TextBox()
        Me.txtHlyTR = New System.Windows.Forms.TextBox()
        Me.txtHlyASA = New System.Windows.Forms.TextBox()
        Me.txtHlyBSA = New System.Windows.Forms.TextBox()
        Me.txtYlyTotal = New System.Windows.Forms.TextBox()
        Me.txtYlyAE = New System.Windows.Forms.TextBox()
        Me.txtYlyTR = New System.Windows.Forms.TextBox()
        Me.txtYlyASA = New System.Windows.Forms.TextBox()
        Me.txtYlyBSA = New System.Windows.Forms.TextBox()
        Me.txtSaTR = New System.Windows.Forms.TextBox()
        Me.txtSaASA = New System.Windows.Forms.TextBox()
        Me.txtSaBSA = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckTRSA = New System.Windows.Forms.CheckBox()
        Me.CheckAccSA = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.AnnuPanel = New System.Windows.Forms.Panel()
        Me.gb818 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.txtH = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtQ = New System.Windows.Forms.TextBox()
        Me.txtM = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label6456 = New System.Windows.Forms.Label()
        Me.ComboAnnuityType = New System.Windows.Forms.ComboBox()
        Me.QuotPanel = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.OldQT = New System.Windows.Forms.DataGridView()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlan = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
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
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn62 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn63 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn64 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn65 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn66 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn67 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn68 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.SO2 = New System.Windows.Forms.ComboBox()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtMat2 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtProAmount = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtTP = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComboFor834 = New System.Windows.Forms.ComboBox()
        Me.lbl834 = New System.Windows.Forms.Label()
        Me.DataGridView1Pen = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.ComboFor905 = New System.Windows.Forms.ComboBox()
        Me.lbl905 = New System.Windows.Forms.Label()
        Me.lblSex = New System.Windows.Forms.Label()
        Me.ComboSex = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PnelReturn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.CirPanel.SuspendLayout()
        Me.AnnuPanel.SuspendLayout()
        Me.gb818.SuspendLayout()
        Me.QuotPanel.SuspendLayout()
        CType(Me.OldQT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DVPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DataGridView1Pen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPlan
        '
        Me.txtPlan.Enabled = False
        Me.txtPlan.Location = New System.Drawing.Point(983, 16)
        Me.txtPlan.Name = "txtPlan"
        Me.txtPlan.Size = New System.Drawing.Size(55, 20)
        Me.txtPlan.TabIndex = 0
        Me.txtPlan.Visible = False
        '
        'txttitle
        '
        Me.txttitle.BackColor = System.Drawing.Color.White
        Me.txttitle.FormattingEnabled = True
        Me.txttitle.Location = New System.Drawing.Point(86, 51)
        Me.txttitle.Name = "txttitle"
        Me.txttitle.Size = New System.Drawing.Size(54, 21)
        Me.txttitle.TabIndex = 0
        '
        'DOB
        '
        Me.DOB.CustomFormat = "dd/MM/yyyy"
        Me.DOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DOB.Location = New System.Drawing.Point(444, 50)
        Me.DOB.Name = "DOB"
        Me.DOB.Size = New System.Drawing.Size(97, 20)
        Me.DOB.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(375, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "D.O.B."
        '
        'txtNane
        '
        Me.txtNane.BackColor = System.Drawing.Color.White
        Me.txtNane.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNane.Location = New System.Drawing.Point(146, 50)
        Me.txtNane.Name = "txtNane"
        Me.txtNane.Size = New System.Drawing.Size(194, 21)
        Me.txtNane.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(21, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 13)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Name"
        '
        'txtAge
        '
        Me.txtAge.BackColor = System.Drawing.Color.White
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(630, 50)
        Me.txtAge.MaxLength = 2
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(56, 21)
        Me.txtAge.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(573, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Age"
        '
        'Label656
        '
        Me.Label656.AutoSize = True
        Me.Label656.BackColor = System.Drawing.Color.Transparent
        Me.Label656.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label656.ForeColor = System.Drawing.Color.Maroon
        Me.Label656.Location = New System.Drawing.Point(21, 19)
        Me.Label656.Name = "Label656"
        Me.Label656.Size = New System.Drawing.Size(41, 13)
        Me.Label656.TabIndex = 54
        Me.Label656.Text = "Q. ID."
        '
        'QID
        '
        Me.QID.BackColor = System.Drawing.Color.FloralWhite
        Me.QID.Enabled = False
        Me.QID.Location = New System.Drawing.Point(98, 16)
        Me.QID.Name = "QID"
        Me.QID.ReadOnly = True
        Me.QID.Size = New System.Drawing.Size(68, 20)
        Me.QID.TabIndex = 55
        '
        'CbPlan
        '
        Me.CbPlan.BackColor = System.Drawing.Color.White
        Me.CbPlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPlan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbPlan.ForeColor = System.Drawing.Color.Black
        Me.CbPlan.FormattingEnabled = True
        Me.CbPlan.Location = New System.Drawing.Point(771, 50)
        Me.CbPlan.Name = "CbPlan"
        Me.CbPlan.Size = New System.Drawing.Size(267, 23)
        Me.CbPlan.TabIndex = 4
        '
        'CbMode
        '
        Me.CbMode.BackColor = System.Drawing.Color.White
        Me.CbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbMode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CbMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbMode.FormattingEnabled = True
        Me.CbMode.Location = New System.Drawing.Point(246, 143)
        Me.CbMode.Name = "CbMode"
        Me.CbMode.Size = New System.Drawing.Size(92, 23)
        Me.CbMode.TabIndex = 7
        '
        'ComboTRH
        '
        Me.ComboTRH.BackColor = System.Drawing.Color.White
        Me.ComboTRH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTRH.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboTRH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTRH.FormattingEnabled = True
        Me.ComboTRH.Location = New System.Drawing.Point(856, 17)
        Me.ComboTRH.Name = "ComboTRH"
        Me.ComboTRH.Size = New System.Drawing.Size(60, 23)
        Me.ComboTRH.TabIndex = 60
        '
        'CbTerm
        '
        Me.CbTerm.BackColor = System.Drawing.Color.White
        Me.CbTerm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTerm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CbTerm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbTerm.FormattingEnabled = True
        Me.CbTerm.Location = New System.Drawing.Point(58, 141)
        Me.CbTerm.Name = "CbTerm"
        Me.CbTerm.Size = New System.Drawing.Size(45, 23)
        Me.CbTerm.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(112, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "PPT"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(17, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Term"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(748, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 13)
        Me.Label16.TabIndex = 61
        Me.Label16.Text = "Tax Rate"
        '
        'CbPPT
        '
        Me.CbPPT.BackColor = System.Drawing.Color.White
        Me.CbPPT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPPT.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CbPPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbPPT.FormattingEnabled = True
        Me.CbPPT.Location = New System.Drawing.Point(151, 142)
        Me.CbPPT.Name = "CbPPT"
        Me.CbPPT.Size = New System.Drawing.Size(52, 23)
        Me.CbPPT.TabIndex = 6
        '
        'DOC
        '
        Me.DOC.CustomFormat = "dd/MM/yyyy"
        Me.DOC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DOC.Location = New System.Drawing.Point(513, 17)
        Me.DOC.Name = "DOC"
        Me.DOC.Size = New System.Drawing.Size(107, 20)
        Me.DOC.TabIndex = 65
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(452, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "D.O.C."
        '
        'txtBonus
        '
        Me.txtBonus.BackColor = System.Drawing.Color.White
        Me.txtBonus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBonus.Location = New System.Drawing.Point(248, 171)
        Me.txtBonus.MaxLength = 3
        Me.txtBonus.Name = "txtBonus"
        Me.txtBonus.Size = New System.Drawing.Size(90, 21)
        Me.txtBonus.TabIndex = 67
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(177, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Bonus"
        '
        'txtFAB
        '
        Me.txtFAB.BackColor = System.Drawing.Color.White
        Me.txtFAB.Enabled = False
        Me.txtFAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFAB.Location = New System.Drawing.Point(95, 200)
        Me.txtFAB.MaxLength = 5
        Me.txtFAB.Name = "txtFAB"
        Me.txtFAB.Size = New System.Drawing.Size(54, 21)
        Me.txtFAB.TabIndex = 69
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(18, 203)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "FAB"
        '
        'txtLoyal
        '
        Me.txtLoyal.BackColor = System.Drawing.Color.White
        Me.txtLoyal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoyal.Location = New System.Drawing.Point(246, 200)
        Me.txtLoyal.MaxLength = 5
        Me.txtLoyal.Name = "txtLoyal"
        Me.txtLoyal.Size = New System.Drawing.Size(93, 21)
        Me.txtLoyal.TabIndex = 71
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(177, 205)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 13)
        Me.Label7.TabIndex = 72
        Me.Label7.Text = "Loyalty "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtMat)
        Me.GroupBox1.Controls.Add(Me.RadioMat)
        Me.GroupBox1.Controls.Add(Me.txtPrm)
        Me.GroupBox1.Controls.Add(Me.RadioPrm)
        Me.GroupBox1.Controls.Add(Me.txtSA)
        Me.GroupBox1.Controls.Add(Me.RadioSA)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(344, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(222, 145)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Option"
        '
        'txtMat
        '
        Me.txtMat.BackColor = System.Drawing.Color.White
        Me.txtMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMat.Location = New System.Drawing.Point(111, 97)
        Me.txtMat.MaxLength = 50
        Me.txtMat.Name = "txtMat"
        Me.txtMat.Size = New System.Drawing.Size(105, 21)
        Me.txtMat.TabIndex = 3
        '
        'RadioMat
        '
        Me.RadioMat.AutoSize = True
        Me.RadioMat.BackColor = System.Drawing.Color.Transparent
        Me.RadioMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioMat.ForeColor = System.Drawing.Color.Maroon
        Me.RadioMat.Location = New System.Drawing.Point(8, 99)
        Me.RadioMat.Name = "RadioMat"
        Me.RadioMat.Size = New System.Drawing.Size(70, 17)
        Me.RadioMat.TabIndex = 11
        Me.RadioMat.TabStop = True
        Me.RadioMat.Text = "Maturity"
        Me.RadioMat.UseVisualStyleBackColor = False
        '
        'txtPrm
        '
        Me.txtPrm.BackColor = System.Drawing.Color.White
        Me.txtPrm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrm.Location = New System.Drawing.Point(110, 64)
        Me.txtPrm.MaxLength = 50
        Me.txtPrm.Name = "txtPrm"
        Me.txtPrm.Size = New System.Drawing.Size(105, 21)
        Me.txtPrm.TabIndex = 2
        '
        'RadioPrm
        '
        Me.RadioPrm.AutoSize = True
        Me.RadioPrm.BackColor = System.Drawing.Color.Transparent
        Me.RadioPrm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioPrm.ForeColor = System.Drawing.Color.Maroon
        Me.RadioPrm.Location = New System.Drawing.Point(8, 65)
        Me.RadioPrm.Name = "RadioPrm"
        Me.RadioPrm.Size = New System.Drawing.Size(72, 17)
        Me.RadioPrm.TabIndex = 9
        Me.RadioPrm.TabStop = True
        Me.RadioPrm.Text = "Premium"
        Me.RadioPrm.UseVisualStyleBackColor = False
        '
        'txtSA
        '
        Me.txtSA.BackColor = System.Drawing.Color.White
        Me.txtSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSA.Location = New System.Drawing.Point(110, 30)
        Me.txtSA.MaxLength = 50
        Me.txtSA.Name = "txtSA"
        Me.txtSA.Size = New System.Drawing.Size(105, 21)
        Me.txtSA.TabIndex = 1
        '
        'RadioSA
        '
        Me.RadioSA.AutoSize = True
        Me.RadioSA.BackColor = System.Drawing.Color.Transparent
        Me.RadioSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSA.ForeColor = System.Drawing.Color.Maroon
        Me.RadioSA.Location = New System.Drawing.Point(8, 31)
        Me.RadioSA.Name = "RadioSA"
        Me.RadioSA.Size = New System.Drawing.Size(49, 17)
        Me.RadioSA.TabIndex = 7
        Me.RadioSA.TabStop = True
        Me.RadioSA.Text = "S.A."
        Me.RadioSA.UseVisualStyleBackColor = False
        '
        'CbSetOp
        '
        Me.CbSetOp.BackColor = System.Drawing.Color.White
        Me.CbSetOp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbSetOp.Enabled = False
        Me.CbSetOp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbSetOp.FormattingEnabled = True
        Me.CbSetOp.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CbSetOp.Location = New System.Drawing.Point(147, 47)
        Me.CbSetOp.Name = "CbSetOp"
        Me.CbSetOp.Size = New System.Drawing.Size(100, 23)
        Me.CbSetOp.TabIndex = 76
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.PnelReturn)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.btnAnnuty)
        Me.GroupBox2.Controls.Add(Me.txtAnnuity)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.CbSetOp)
        Me.GroupBox2.Controls.Add(Me.txtAgeExtraRate)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Location = New System.Drawing.Point(577, 86)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(459, 139)
        Me.GroupBox2.TabIndex = 74
        Me.GroupBox2.TabStop = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Maroon
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(308, 40)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(145, 23)
        Me.Button9.TabIndex = 84
        Me.Button9.Text = "Project Mat."
        Me.Button9.UseVisualStyleBackColor = False
        '
        'PnelReturn
        '
        Me.PnelReturn.Controls.Add(Me.Label32)
        Me.PnelReturn.Controls.Add(Me.ComboBox1)
        Me.PnelReturn.Controls.Add(Me.Label31)
        Me.PnelReturn.Location = New System.Drawing.Point(3, 97)
        Me.PnelReturn.Name = "PnelReturn"
        Me.PnelReturn.Size = New System.Drawing.Size(451, 33)
        Me.PnelReturn.TabIndex = 83
        Me.PnelReturn.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Maroon
        Me.Label32.Location = New System.Drawing.Point(226, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(16, 13)
        Me.Label32.TabIndex = 82
        Me.Label32.Text = "%"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"0", "10", "20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ComboBox1.Location = New System.Drawing.Point(144, 4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(59, 23)
        Me.ComboBox1.TabIndex = 81
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Maroon
        Me.Label31.Location = New System.Drawing.Point(11, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(110, 13)
        Me.Label31.TabIndex = 80
        Me.Label31.Text = "Return At Maturity"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Maroon
        Me.Label26.Location = New System.Drawing.Point(20, 52)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 13)
        Me.Label26.TabIndex = 79
        Me.Label26.Text = "Settlement"
        '
        'btnAnnuty
        '
        Me.btnAnnuty.BackColor = System.Drawing.Color.Maroon
        Me.btnAnnuty.Enabled = False
        Me.btnAnnuty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnuty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnuty.ForeColor = System.Drawing.Color.White
        Me.btnAnnuty.Location = New System.Drawing.Point(309, 66)
        Me.btnAnnuty.Name = "btnAnnuty"
        Me.btnAnnuty.Size = New System.Drawing.Size(145, 25)
        Me.btnAnnuty.TabIndex = 78
        Me.btnAnnuty.Text = "Add Annuity"
        Me.btnAnnuty.UseVisualStyleBackColor = False
        '
        'txtAnnuity
        '
        Me.txtAnnuity.BackColor = System.Drawing.Color.White
        Me.txtAnnuity.Enabled = False
        Me.txtAnnuity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnuity.Location = New System.Drawing.Point(147, 73)
        Me.txtAnnuity.MaxLength = 2
        Me.txtAnnuity.Name = "txtAnnuity"
        Me.txtAnnuity.Size = New System.Drawing.Size(100, 21)
        Me.txtAnnuity.TabIndex = 78
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Maroon
        Me.Label21.Location = New System.Drawing.Point(22, 73)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 13)
        Me.Label21.TabIndex = 78
        Me.Label21.Text = "Annuity Type"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Maroon
        Me.CheckBox1.Location = New System.Drawing.Point(23, 25)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 78
        Me.CheckBox1.Text = "Age Extra"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'txtAgeExtraRate
        '
        Me.txtAgeExtraRate.BackColor = System.Drawing.Color.White
        Me.txtAgeExtraRate.Enabled = False
        Me.txtAgeExtraRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeExtraRate.Location = New System.Drawing.Point(147, 21)
        Me.txtAgeExtraRate.Name = "txtAgeExtraRate"
        Me.txtAgeExtraRate.Size = New System.Drawing.Size(100, 21)
        Me.txtAgeExtraRate.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Panel1.Controls.Add(Me.txtSglAD)
        Me.Panel1.Controls.Add(Me.txtEcsAD)
        Me.Panel1.Controls.Add(Me.txtQlyAD)
        Me.Panel1.Controls.Add(Me.txtHlyAD)
        Me.Panel1.Controls.Add(Me.txtYlyAD)
        Me.Panel1.Controls.Add(Me.txtSaAD)
        Me.Panel1.Controls.Add(Me.CheckADSA)
        Me.Panel1.Controls.Add(Me.CirPanel)
        Me.Panel1.Controls.Add(Me.txtSglPWB)
        Me.Panel1.Controls.Add(Me.txtEcsPWB)
        Me.Panel1.Controls.Add(Me.txtQlyPWB)
        Me.Panel1.Controls.Add(Me.txtHlyPWB)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.txtYlyPWB)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.CheckPWB)
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.txtSglST)
        Me.Panel1.Controls.Add(Me.txtEcsST)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.txtQlyST)
        Me.Panel1.Controls.Add(Me.txtHlyST)
        Me.Panel1.Controls.Add(Me.txtYlyST)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtSglTotal)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.txtSglAE)
        Me.Panel1.Controls.Add(Me.txtSglTR)
        Me.Panel1.Controls.Add(Me.txtSglASA)
        Me.Panel1.Controls.Add(Me.txtSglBSA)
        Me.Panel1.Controls.Add(Me.txtEcsTotal)
        Me.Panel1.Controls.Add(Me.txtEcsAE)
        Me.Panel1.Controls.Add(Me.txtEcsTR)
        Me.Panel1.Controls.Add(Me.txtEcsASA)
        Me.Panel1.Controls.Add(Me.txtEcsBSA)
        Me.Panel1.Controls.Add(Me.txtQlyTotal)
        Me.Panel1.Controls.Add(Me.txtQlyAE)
        Me.Panel1.Controls.Add(Me.txtQlyTR)
        Me.Panel1.Controls.Add(Me.txtQlyASA)
        Me.Panel1.Controls.Add(Me.txtQlyBSA)
        Me.Panel1.Controls.Add(Me.txtHlyTotal)
        Me.Panel1.Controls.Add(Me.txtHlyAE)
        Me.Panel1.Controls.Add(Me.txtHlyTR)
        Me.Panel1.Controls.Add(Me.txtHlyASA)
        Me.Panel1.Controls.Add(Me.txtHlyBSA)
        Me.Panel1.Controls.Add(Me.txtYlyTotal)
        Me.Panel1.Controls.Add(Me.txtYlyAE)
        Me.Panel1.Controls.Add(Me.txtYlyTR)
        Me.Panel1.Controls.Add(Me.txtYlyASA)
        Me.Panel1.Controls.Add(Me.txtYlyBSA)
        Me.Panel1.Controls.Add(Me.txtSaTR)
        Me.Panel1.Controls.Add(Me.txtSaASA)
        Me.Panel1.Controls.Add(Me.txtSaBSA)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.CheckTRSA)
        Me.Panel1.Controls.Add(Me.CheckAccSA)
        Me.Panel1.Location = New System.Drawing.Point(-6, 232)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1050, 320)
        Me.Panel1.TabIndex = 75
        '
        'txtSglAD
        '
        Me.txtSglAD.BackColor = System.Drawing.Color.White
        Me.txtSglAD.Enabled = False
        Me.txtSglAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSglAD.Location = New System.Drawing.Point(903, 141)
        Me.txtSglAD.MaxLength = 2
        Me.txtSglAD.Name = "txtSglAD"
        Me.txtSglAD.Size = New System.Drawing.Size(96, 21)
        Me.txtSglAD.TabIndex = 147
        '
        'txtEcsAD
        '
        Me.txtEcsAD.BackColor = System.Drawing.Color.White
        Me.txtEcsAD.Enabled = False
        Me.txtEcsAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEcsAD.Location = New System.Drawing.Point(781, 139)
        Me.txtEcsAD.MaxLength = 2
        Me.txtEcsAD.Name = "txtEcsAD"
        Me.txtEcsAD.Size = New System.Drawing.Size(83, 21)
        Me.txtEcsAD.TabIndex = 146
        '
        'txtQlyAD
        '
        Me.txtQlyAD.BackColor = System.Drawing.Color.White
        Me.txtQlyAD.Enabled = False
        Me.txtQlyAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQlyAD.Location = New System.Drawing.Point(655, 138)
        Me.txtQlyAD.MaxLength = 2
        Me.txtQlyAD.Name = "txtQlyAD"
        Me.txtQlyAD.Size = New System.Drawing.Size(80, 21)
        Me.txtQlyAD.TabIndex = 145
        '
        'txtHlyAD
        '
        Me.txtHlyAD.BackColor = System.Drawing.Color.White
        Me.txtHlyAD.Enabled = False
        Me.txtHlyAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlyAD.Location = New System.Drawing.Point(530, 140)
        Me.txtHlyAD.MaxLength = 2
        Me.txtHlyAD.Name = "txtHlyAD"
        Me.txtHlyAD.Size = New System.Drawing.Size(73, 21)
        Me.txtHlyAD.TabIndex = 144
        '
        'txtYlyAD
        '
        Me.txtYlyAD.BackColor = System.Drawing.Color.White
        Me.txtYlyAD.Enabled = False
        Me.txtYlyAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYlyAD.Location = New System.Drawing.Point(398, 139)
        Me.txtYlyAD.MaxLength = 2
        Me.txtYlyAD.Name = "txtYlyAD"
        Me.txtYlyAD.Size = New System.Drawing.Size(81, 21)
        Me.txtYlyAD.TabIndex = 143
        '
        'txtSaAD
        '
        Me.txtSaAD.BackColor = System.Drawing.Color.White
        Me.txtSaAD.Enabled = False
        Me.txtSaAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaAD.Location = New System.Drawing.Point(236, 138)
        Me.txtSaAD.MaxLength = 2
        Me.txtSaAD.Name = "txtSaAD"
        Me.txtSaAD.Size = New System.Drawing.Size(101, 21)
        Me.txtSaAD.TabIndex = 142
        '
        'CheckADSA
        '
        Me.CheckADSA.AutoSize = True
        Me.CheckADSA.BackColor = System.Drawing.Color.Transparent
        Me.CheckADSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckADSA.ForeColor = System.Drawing.Color.Black
        Me.CheckADSA.Location = New System.Drawing.Point(35, 141)
        Me.CheckADSA.Name = "CheckADSA"
        Me.CheckADSA.Size = New System.Drawing.Size(90, 17)
        Me.CheckADSA.TabIndex = 141
        Me.CheckADSA.Text = "AD And DB"
        Me.CheckADSA.UseVisualStyleBackColor = False
        '
        'CirPanel
        '
        Me.CirPanel.Controls.Add(Me.txtEcsCIR)
        Me.CirPanel.Controls.Add(Me.CheckCirSA)
        Me.CirPanel.Controls.Add(Me.txtSaCIR)
        Me.CirPanel.Controls.Add(Me.txtYlyCIR)
        Me.CirPanel.Controls.Add(Me.txtHlyCIR)
        Me.CirPanel.Controls.Add(Me.txtQlyCIR)
        Me.CirPanel.Controls.Add(Me.txtSglCIR)
        Me.CirPanel.ForeColor = System.Drawing.Color.Black
        Me.CirPanel.Location = New System.Drawing.Point(15, 107)
        Me.CirPanel.Name = "CirPanel"
        Me.CirPanel.Size = New System.Drawing.Size(1002, 29)
        Me.CirPanel.TabIndex = 140
        '
        'txtEcsCIR
        '
        Me.txtEcsCIR.BackColor = System.Drawing.Color.White
        Me.txtEcsCIR.Enabled = False
        Me.txtEcsCIR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEcsCIR.Location = New System.Drawing.Point(767, 4)
        Me.txtEcsCIR.MaxLength = 2
        Me.txtEcsCIR.Name = "txtEcsCIR"
        Me.txtEcsCIR.Size = New System.Drawing.Size(83, 21)
        Me.txtEcsCIR.TabIndex = 112
        '
        'CheckCirSA
        '
        Me.CheckCirSA.AutoSize = True
        Me.CheckCirSA.BackColor = System.Drawing.Color.Transparent
        Me.CheckCirSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckCirSA.ForeColor = System.Drawing.Color.Black
        Me.CheckCirSA.Location = New System.Drawing.Point(20, 4)
        Me.CheckCirSA.Name = "CheckCirSA"
        Me.CheckCirSA.Size = New System.Drawing.Size(145, 20)
        Me.CheckCirSA.TabIndex = 82
        Me.CheckCirSA.Text = "Cir. Sum Assured"
        Me.CheckCirSA.UseVisualStyleBackColor = False
        '
        'txtSaCIR
        '
        Me.txtSaCIR.BackColor = System.Drawing.Color.White
        Me.txtSaCIR.Enabled = False
        Me.txtSaCIR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaCIR.Location = New System.Drawing.Point(223, 5)
        Me.txtSaCIR.MaxLength = 2
        Me.txtSaCIR.Name = "txtSaCIR"
        Me.txtSaCIR.Size = New System.Drawing.Size(99, 21)
        Me.txtSaCIR.TabIndex = 88
        '
        'txtYlyCIR
        '
        Me.txtYlyCIR.BackColor = System.Drawing.Color.White
        Me.txtYlyCIR.Enabled = False
        Me.txtYlyCIR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYlyCIR.Location = New System.Drawing.Point(381, 3)
        Me.txtYlyCIR.MaxLength = 2
        Me.txtYlyCIR.Name = "txtYlyCIR"
        Me.txtYlyCIR.Size = New System.Drawing.Size(82, 21)
        Me.txtYlyCIR.TabIndex = 93
        '
        'txtHlyCIR
        '
        Me.txtHlyCIR.BackColor = System.Drawing.Color.White
        Me.txtHlyCIR.Enabled = False
        Me.txtHlyCIR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlyCIR.Location = New System.Drawing.Point(514, 3)
        Me.txtHlyCIR.MaxLength = 2
        Me.txtHlyCIR.Name = "txtHlyCIR"
        Me.txtHlyCIR.Size = New System.Drawing.Size(74, 21)
        Me.txtHlyCIR.TabIndex = 100
        '
        'txtQlyCIR
        '
        Me.txtQlyCIR.BackColor = System.Drawing.Color.White
        Me.txtQlyCIR.Enabled = False
        Me.txtQlyCIR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQlyCIR.Location = New System.Drawing.Point(639, 4)
        Me.txtQlyCIR.MaxLength = 2
        Me.txtQlyCIR.Name = "txtQlyCIR"
        Me.txtQlyCIR.Size = New System.Drawing.Size(81, 21)
        Me.txtQlyCIR.TabIndex = 106
        '
        'txtSglCIR
        '
        Me.txtSglCIR.BackColor = System.Drawing.Color.White
        Me.txtSglCIR.Enabled = False
        Me.txtSglCIR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSglCIR.Location = New System.Drawing.Point(888, 3)
        Me.txtSglCIR.MaxLength = 2
        Me.txtSglCIR.Name = "txtSglCIR"
        Me.txtSglCIR.Size = New System.Drawing.Size(96, 21)
        Me.txtSglCIR.TabIndex = 118
        '
        'txtSglPWB
        '
        Me.txtSglPWB.BackColor = System.Drawing.Color.White
        Me.txtSglPWB.Enabled = False
        Me.txtSglPWB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSglPWB.Location = New System.Drawing.Point(903, 164)
        Me.txtSglPWB.MaxLength = 2
        Me.txtSglPWB.Name = "txtSglPWB"
        Me.txtSglPWB.Size = New System.Drawing.Size(96, 21)
        Me.txtSglPWB.TabIndex = 139
        '
        'txtEcsPWB
        '
        Me.txtEcsPWB.BackColor = System.Drawing.Color.White
        Me.txtEcsPWB.Enabled = False
        Me.txtEcsPWB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEcsPWB.Location = New System.Drawing.Point(781, 163)
        Me.txtEcsPWB.MaxLength = 2
        Me.txtEcsPWB.Name = "txtEcsPWB"
        Me.txtEcsPWB.Size = New System.Drawing.Size(83, 21)
        Me.txtEcsPWB.TabIndex = 138
        '
        'txtQlyPWB
        '
        Me.txtQlyPWB.BackColor = System.Drawing.Color.White
        Me.txtQlyPWB.Enabled = False
        Me.txtQlyPWB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQlyPWB.Location = New System.Drawing.Point(654, 162)
        Me.txtQlyPWB.MaxLength = 2
        Me.txtQlyPWB.Name = "txtQlyPWB"
        Me.txtQlyPWB.Size = New System.Drawing.Size(80, 21)
        Me.txtQlyPWB.TabIndex = 137
        '
        'txtHlyPWB
        '
        Me.txtHlyPWB.BackColor = System.Drawing.Color.White
        Me.txtHlyPWB.Enabled = False
        Me.txtHlyPWB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlyPWB.Location = New System.Drawing.Point(529, 163)
        Me.txtHlyPWB.MaxLength = 2
        Me.txtHlyPWB.Name = "txtHlyPWB"
        Me.txtHlyPWB.Size = New System.Drawing.Size(74, 21)
        Me.txtHlyPWB.TabIndex = 136
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Maroon
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.White
        Me.Button12.Location = New System.Drawing.Point(654, 265)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(131, 26)
        Me.Button12.TabIndex = 703
        Me.Button12.Text = "Back Date"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'txtYlyPWB
        '
        Me.txtYlyPWB.BackColor = System.Drawing.Color.White
        Me.txtYlyPWB.Enabled = False
        Me.txtYlyPWB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYlyPWB.Location = New System.Drawing.Point(398, 163)
        Me.txtYlyPWB.MaxLength = 2
        Me.txtYlyPWB.Name = "txtYlyPWB"
        Me.txtYlyPWB.Size = New System.Drawing.Size(80, 21)
        Me.txtYlyPWB.TabIndex = 135
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(40, 245)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 13)
        Me.Label33.TabIndex = 697
        Me.Label33.Text = "IRR"
        '
        'CheckPWB
        '
        Me.CheckPWB.AutoSize = True
        Me.CheckPWB.BackColor = System.Drawing.Color.Transparent
        Me.CheckPWB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckPWB.ForeColor = System.Drawing.Color.Black
        Me.CheckPWB.Location = New System.Drawing.Point(238, 167)
        Me.CheckPWB.Name = "CheckPWB"
        Me.CheckPWB.Size = New System.Drawing.Size(58, 17)
        Me.CheckPWB.TabIndex = 133
        Me.CheckPWB.Text = "PWB "
        Me.CheckPWB.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Maroon
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.White
        Me.Button10.Location = New System.Drawing.Point(351, 265)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(172, 26)
        Me.Button10.TabIndex = 701
        Me.Button10.Text = "Add Plan"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(919, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 13)
        Me.Label25.TabIndex = 132
        Me.Label25.Text = "Single"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(785, 13)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 13)
        Me.Label24.TabIndex = 131
        Me.Label24.Text = "ECS/SSS"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(663, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 13)
        Me.Label23.TabIndex = 130
        Me.Label23.Text = "Quarterly"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(239, 217)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 13)
        Me.Label22.TabIndex = 129
        Me.Label22.Text = "Service Tax"
        '
        'txtSglST
        '
        Me.txtSglST.BackColor = System.Drawing.Color.White
        Me.txtSglST.Enabled = False
        Me.txtSglST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSglST.Location = New System.Drawing.Point(903, 211)
        Me.txtSglST.MaxLength = 2
        Me.txtSglST.Name = "txtSglST"
        Me.txtSglST.Size = New System.Drawing.Size(96, 21)
        Me.txtSglST.TabIndex = 128
        '
        'txtEcsST
        '
        Me.txtEcsST.BackColor = System.Drawing.Color.White
        Me.txtEcsST.Enabled = False
        Me.txtEcsST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEcsST.Location = New System.Drawing.Point(781, 211)
        Me.txtEcsST.MaxLength = 2
        Me.txtEcsST.Name = "txtEcsST"
        Me.txtEcsST.Size = New System.Drawing.Size(84, 21)
        Me.txtEcsST.TabIndex = 127
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Maroon
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(241, 265)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(104, 26)
        Me.Button8.TabIndex = 696
        Me.Button8.Text = "ACC"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'txtQlyST
        '
        Me.txtQlyST.BackColor = System.Drawing.Color.White
        Me.txtQlyST.Enabled = False
        Me.txtQlyST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQlyST.Location = New System.Drawing.Point(655, 211)
        Me.txtQlyST.MaxLength = 2
        Me.txtQlyST.Name = "txtQlyST"
        Me.txtQlyST.Size = New System.Drawing.Size(80, 21)
        Me.txtQlyST.TabIndex = 126
        '
        'txtHlyST
        '
        Me.txtHlyST.BackColor = System.Drawing.Color.White
        Me.txtHlyST.Enabled = False
        Me.txtHlyST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlyST.Location = New System.Drawing.Point(529, 212)
        Me.txtHlyST.MaxLength = 2
        Me.txtHlyST.Name = "txtHlyST"
        Me.txtHlyST.Size = New System.Drawing.Size(74, 21)
        Me.txtHlyST.TabIndex = 125
        '
        'txtYlyST
        '
        Me.txtYlyST.BackColor = System.Drawing.Color.White
        Me.txtYlyST.Enabled = False
        Me.txtYlyST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYlyST.Location = New System.Drawing.Point(399, 211)
        Me.txtYlyST.MaxLength = 2
        Me.txtYlyST.Name = "txtYlyST"
        Me.txtYlyST.Size = New System.Drawing.Size(79, 21)
        Me.txtYlyST.TabIndex = 124
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Maroon
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(791, 265)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(140, 26)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "Show Presentation"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(527, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(69, 13)
        Me.Label19.TabIndex = 123
        Me.Label19.Text = "Half Yearly"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(413, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 13)
        Me.Label18.TabIndex = 122
        Me.Label18.Text = "Yearly"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(238, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 13)
        Me.Label17.TabIndex = 121
        Me.Label17.Text = "Sum Assured"
        '
        'txtSglTotal
        '
        Me.txtSglTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSglTotal.Enabled = False
        Me.txtSglTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSglTotal.Location = New System.Drawing.Point(903, 235)
        Me.txtSglTotal.MaxLength = 2
        Me.txtSglTotal.Name = "txtSglTotal"
        Me.txtSglTotal.Size = New System.Drawing.Size(96, 21)
        Me.txtSglTotal.TabIndex = 120
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Maroon
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(529, 265)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(118, 26)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = "Calculate"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'txtSglAE
        '
        Me.txtSglAE.BackColor = System.Drawing.Color.White
        Me.txtSglAE.Enabled = False
        Me.txtSglAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSglAE.Location = New System.Drawing.Point(903, 187)
        Me.txtSglAE.MaxLength = 2
        Me.txtSglAE.Name = "txtSglAE"
        Me.txtSglAE.Size = New System.Drawing.Size(96, 21)
        Me.txtSglAE.TabIndex = 119
        '
        'txtSglTR
        '
        Me.txtSglTR.BackColor = System.Drawing.Color.White
        Me.txtSglTR.Enabled = False
        Me.txtSglTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSglTR.Location = New System.Drawing.Point(903, 79)
        Me.txtSglTR.MaxLength = 2
        Me.txtSglTR.Name = "txtSglTR"
        Me.txtSglTR.Size = New System.Drawing.Size(96, 21)
        Me.txtSglTR.TabIndex = 117
        '
        'txtSglASA
        '
        Me.txtSglASA.BackColor = System.Drawing.Color.White
        Me.txtSglASA.Enabled = False
        Me.txtSglASA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSglASA.Location = New System.Drawing.Point(903, 55)
        Me.txtSglASA.MaxLength = 2
        Me.txtSglASA.Name = "txtSglASA"
        Me.txtSglASA.Size = New System.Drawing.Size(96, 21)
        Me.txtSglASA.TabIndex = 116
        '
        'txtSglBSA
        '
        Me.txtSglBSA.BackColor = System.Drawing.Color.White
        Me.txtSglBSA.Enabled = False
        Me.txtSglBSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSglBSA.Location = New System.Drawing.Point(903, 30)
        Me.txtSglBSA.MaxLength = 2
        Me.txtSglBSA.Name = "txtSglBSA"
        Me.txtSglBSA.Size = New System.Drawing.Size(96, 21)
        Me.txtSglBSA.TabIndex = 115
        '
        'txtEcsTotal
        '
        Me.txtEcsTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtEcsTotal.Enabled = False
        Me.txtEcsTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEcsTotal.Location = New System.Drawing.Point(782, 235)
        Me.txtEcsTotal.MaxLength = 2
        Me.txtEcsTotal.Name = "txtEcsTotal"
        Me.txtEcsTotal.Size = New System.Drawing.Size(82, 21)
        Me.txtEcsTotal.TabIndex = 114
        '
        'txtEcsAE
        '
        Me.txtEcsAE.BackColor = System.Drawing.Color.White
        Me.txtEcsAE.Enabled = False
        Me.txtEcsAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEcsAE.Location = New System.Drawing.Point(781, 187)
        Me.txtEcsAE.MaxLength = 2
        Me.txtEcsAE.Name = "txtEcsAE"
        Me.txtEcsAE.Size = New System.Drawing.Size(84, 21)
        Me.txtEcsAE.TabIndex = 113
        '
        'txtEcsTR
        '
        Me.txtEcsTR.BackColor = System.Drawing.Color.White
        Me.txtEcsTR.Enabled = False
        Me.txtEcsTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEcsTR.Location = New System.Drawing.Point(782, 79)
        Me.txtEcsTR.MaxLength = 2
        Me.txtEcsTR.Name = "txtEcsTR"
        Me.txtEcsTR.Size = New System.Drawing.Size(83, 21)
        Me.txtEcsTR.TabIndex = 111
        '
        'txtEcsASA
        '
        Me.txtEcsASA.BackColor = System.Drawing.Color.White
        Me.txtEcsASA.Enabled = False
        Me.txtEcsASA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEcsASA.Location = New System.Drawing.Point(782, 55)
        Me.txtEcsASA.MaxLength = 2
        Me.txtEcsASA.Name = "txtEcsASA"
        Me.txtEcsASA.Size = New System.Drawing.Size(83, 21)
        Me.txtEcsASA.TabIndex = 110
        '
        'txtEcsBSA
        '
        Me.txtEcsBSA.BackColor = System.Drawing.Color.White
        Me.txtEcsBSA.Enabled = False
        Me.txtEcsBSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEcsBSA.Location = New System.Drawing.Point(782, 31)
        Me.txtEcsBSA.MaxLength = 2
        Me.txtEcsBSA.Name = "txtEcsBSA"
        Me.txtEcsBSA.Size = New System.Drawing.Size(83, 21)
        Me.txtEcsBSA.TabIndex = 109
        '
        'txtQlyTotal
        '
        Me.txtQlyTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtQlyTotal.Enabled = False
        Me.txtQlyTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQlyTotal.Location = New System.Drawing.Point(655, 235)
        Me.txtQlyTotal.MaxLength = 2
        Me.txtQlyTotal.Name = "txtQlyTotal"
        Me.txtQlyTotal.Size = New System.Drawing.Size(79, 21)
        Me.txtQlyTotal.TabIndex = 108
        '
        'txtQlyAE
        '
        Me.txtQlyAE.BackColor = System.Drawing.Color.White
        Me.txtQlyAE.Enabled = False
        Me.txtQlyAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQlyAE.Location = New System.Drawing.Point(654, 186)
        Me.txtQlyAE.MaxLength = 2
        Me.txtQlyAE.Name = "txtQlyAE"
        Me.txtQlyAE.Size = New System.Drawing.Size(80, 21)
        Me.txtQlyAE.TabIndex = 107
        '
        'txtQlyTR
        '
        Me.txtQlyTR.BackColor = System.Drawing.Color.White
        Me.txtQlyTR.Enabled = False
        Me.txtQlyTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQlyTR.Location = New System.Drawing.Point(655, 79)
        Me.txtQlyTR.MaxLength = 2
        Me.txtQlyTR.Name = "txtQlyTR"
        Me.txtQlyTR.Size = New System.Drawing.Size(80, 21)
        Me.txtQlyTR.TabIndex = 105
        '
        'txtQlyASA
        '
        Me.txtQlyASA.BackColor = System.Drawing.Color.White
        Me.txtQlyASA.Enabled = False
        Me.txtQlyASA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQlyASA.Location = New System.Drawing.Point(655, 55)
        Me.txtQlyASA.MaxLength = 2
        Me.txtQlyASA.Name = "txtQlyASA"
        Me.txtQlyASA.Size = New System.Drawing.Size(80, 21)
        Me.txtQlyASA.TabIndex = 104
        '
        'txtQlyBSA
        '
        Me.txtQlyBSA.BackColor = System.Drawing.Color.White
        Me.txtQlyBSA.Enabled = False
        Me.txtQlyBSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQlyBSA.Location = New System.Drawing.Point(654, 31)
        Me.txtQlyBSA.MaxLength = 2
        Me.txtQlyBSA.Name = "txtQlyBSA"
        Me.txtQlyBSA.Size = New System.Drawing.Size(80, 21)
        Me.txtQlyBSA.TabIndex = 103
        '
        'txtHlyTotal
        '
        Me.txtHlyTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHlyTotal.Enabled = False
        Me.txtHlyTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlyTotal.Location = New System.Drawing.Point(527, 235)
        Me.txtHlyTotal.MaxLength = 2
        Me.txtHlyTotal.Name = "txtHlyTotal"
        Me.txtHlyTotal.Size = New System.Drawing.Size(76, 21)
        Me.txtHlyTotal.TabIndex = 102
        '
        'txtHlyAE
        '
        Me.txtHlyAE.BackColor = System.Drawing.Color.White
        Me.txtHlyAE.Enabled = False
        Me.txtHlyAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlyAE.Location = New System.Drawing.Point(530, 188)
        Me.txtHlyAE.MaxLength = 2
        Me.txtHlyAE.Name = "txtHlyAE"
        Me.txtHlyAE.Size = New System.Drawing.Size(74, 21)
        Me.txtHlyAE.TabIndex = 101
        '
        'txtHlyTR
        '
        Me.txtHlyTR.BackColor = System.Drawing.Color.White
        Me.txtHlyTR.Enabled = False
        Me.txtHlyTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlyTR.Location = New System.Drawing.Point(530, 80)
        Me.txtHlyTR.MaxLength = 2
        Me.txtHlyTR.Name = "txtHlyTR"
        Me.txtHlyTR.Size = New System.Drawing.Size(73, 21)
        Me.txtHlyTR.TabIndex = 99
        '
        'txtHlyASA
        '
        Me.txtHlyASA.BackColor = System.Drawing.Color.White
        Me.txtHlyASA.Enabled = False
        Me.txtHlyASA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlyASA.Location = New System.Drawing.Point(530, 55)
        Me.txtHlyASA.MaxLength = 2
        Me.txtHlyASA.Name = "txtHlyASA"
        Me.txtHlyASA.Size = New System.Drawing.Size(73, 21)
        Me.txtHlyASA.TabIndex = 98
        '
        'txtHlyBSA
        '
        Me.txtHlyBSA.BackColor = System.Drawing.Color.White
        Me.txtHlyBSA.Enabled = False
        Me.txtHlyBSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlyBSA.Location = New System.Drawing.Point(529, 31)
        Me.txtHlyBSA.MaxLength = 2
        Me.txtHlyBSA.Name = "txtHlyBSA"
        Me.txtHlyBSA.Size = New System.Drawing.Size(74, 21)
        Me.txtHlyBSA.TabIndex = 97
        '
        'txtYlyTotal
        '
        Me.txtYlyTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtYlyTotal.Enabled = False
        Me.txtYlyTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYlyTotal.Location = New System.Drawing.Point(397, 235)
        Me.txtYlyTotal.MaxLength = 2
        Me.txtYlyTotal.Name = "txtYlyTotal"
        Me.txtYlyTotal.Size = New System.Drawing.Size(81, 21)
        Me.txtYlyTotal.TabIndex = 96
        '
        'txtYlyAE
        '
        Me.txtYlyAE.BackColor = System.Drawing.Color.White
        Me.txtYlyAE.Enabled = False
        Me.txtYlyAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYlyAE.Location = New System.Drawing.Point(398, 188)
        Me.txtYlyAE.MaxLength = 2
        Me.txtYlyAE.Name = "txtYlyAE"
        Me.txtYlyAE.Size = New System.Drawing.Size(80, 21)
        Me.txtYlyAE.TabIndex = 94
        '
        'txtYlyTR
        '
        Me.txtYlyTR.BackColor = System.Drawing.Color.White
        Me.txtYlyTR.Enabled = False
        Me.txtYlyTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYlyTR.Location = New System.Drawing.Point(397, 79)
        Me.txtYlyTR.MaxLength = 2
        Me.txtYlyTR.Name = "txtYlyTR"
        Me.txtYlyTR.Size = New System.Drawing.Size(81, 21)
        Me.txtYlyTR.TabIndex = 92
        '
        'txtYlyASA
        '
        Me.txtYlyASA.BackColor = System.Drawing.Color.White
        Me.txtYlyASA.Enabled = False
        Me.txtYlyASA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYlyASA.Location = New System.Drawing.Point(396, 55)
        Me.txtYlyASA.MaxLength = 2
        Me.txtYlyASA.Name = "txtYlyASA"
        Me.txtYlyASA.Size = New System.Drawing.Size(81, 21)
        Me.txtYlyASA.TabIndex = 91
        '
        'txtYlyBSA
        '
        Me.txtYlyBSA.BackColor = System.Drawing.Color.White
        Me.txtYlyBSA.Enabled = False
        Me.txtYlyBSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYlyBSA.Location = New System.Drawing.Point(396, 31)
        Me.txtYlyBSA.MaxLength = 2
        Me.txtYlyBSA.Name = "txtYlyBSA"
        Me.txtYlyBSA.Size = New System.Drawing.Size(81, 21)
        Me.txtYlyBSA.TabIndex = 90
        '
        'txtSaTR
        '
        Me.txtSaTR.BackColor = System.Drawing.Color.White
        Me.txtSaTR.Enabled = False
        Me.txtSaTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaTR.Location = New System.Drawing.Point(238, 79)
        Me.txtSaTR.MaxLength = 2
        Me.txtSaTR.Name = "txtSaTR"
        Me.txtSaTR.Size = New System.Drawing.Size(101, 21)
        Me.txtSaTR.TabIndex = 87
        '
        'txtSaASA
        '
        Me.txtSaASA.BackColor = System.Drawing.Color.White
        Me.txtSaASA.Enabled = False
        Me.txtSaASA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaASA.Location = New System.Drawing.Point(238, 54)
        Me.txtSaASA.MaxLength = 2
        Me.txtSaASA.Name = "txtSaASA"
        Me.txtSaASA.Size = New System.Drawing.Size(101, 21)
        Me.txtSaASA.TabIndex = 86
        '
        'txtSaBSA
        '
        Me.txtSaBSA.BackColor = System.Drawing.Color.White
        Me.txtSaBSA.Enabled = False
        Me.txtSaBSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaBSA.Location = New System.Drawing.Point(238, 31)
        Me.txtSaBSA.MaxLength = 2
        Me.txtSaBSA.Name = "txtSaBSA"
        Me.txtSaBSA.Size = New System.Drawing.Size(101, 21)
        Me.txtSaBSA.TabIndex = 77
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(239, 239)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 85
        Me.Label13.Text = "Total"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(238, 194)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 84
        Me.Label10.Text = "Age Extra"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(46, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 13)
        Me.Label9.TabIndex = 83
        Me.Label9.Text = "Base Sum Assured"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(68, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "Risk Cover"
        '
        'CheckTRSA
        '
        Me.CheckTRSA.AutoSize = True
        Me.CheckTRSA.BackColor = System.Drawing.Color.Transparent
        Me.CheckTRSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTRSA.ForeColor = System.Drawing.Color.Black
        Me.CheckTRSA.Location = New System.Drawing.Point(35, 80)
        Me.CheckTRSA.Name = "CheckTRSA"
        Me.CheckTRSA.Size = New System.Drawing.Size(132, 17)
        Me.CheckTRSA.TabIndex = 81
        Me.CheckTRSA.Text = "T. R. Sum Assured"
        Me.CheckTRSA.UseVisualStyleBackColor = False
        '
        'CheckAccSA
        '
        Me.CheckAccSA.AutoSize = True
        Me.CheckAccSA.BackColor = System.Drawing.Color.Transparent
        Me.CheckAccSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckAccSA.ForeColor = System.Drawing.Color.Black
        Me.CheckAccSA.Location = New System.Drawing.Point(35, 56)
        Me.CheckAccSA.Name = "CheckAccSA"
        Me.CheckAccSA.Size = New System.Drawing.Size(129, 17)
        Me.CheckAccSA.TabIndex = 80
        Me.CheckAccSA.Text = "Acc. Sum Assured"
        Me.CheckAccSA.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Maroon
        Me.Label20.Location = New System.Drawing.Point(713, 55)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 77
        Me.Label20.Text = "Plan"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Maroon
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(363, 18)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(20, 20)
        Me.Button3.TabIndex = 11
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Maroon
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(410, 18)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(20, 20)
        Me.Button5.TabIndex = 10
        Me.Button5.UseVisualStyleBackColor = False
        '
        'AnnuPanel
        '
        Me.AnnuPanel.BackColor = System.Drawing.Color.Silver
        Me.AnnuPanel.Controls.Add(Me.gb818)
        Me.AnnuPanel.Location = New System.Drawing.Point(-1000, 207)
        Me.AnnuPanel.Name = "AnnuPanel"
        Me.AnnuPanel.Size = New System.Drawing.Size(804, 100)
        Me.AnnuPanel.TabIndex = 78
        '
        'gb818
        '
        Me.gb818.BackColor = System.Drawing.Color.SlateGray
        Me.gb818.Controls.Add(Me.Button1)
        Me.gb818.Controls.Add(Me.Label27)
        Me.gb818.Controls.Add(Me.txtY)
        Me.gb818.Controls.Add(Me.txtH)
        Me.gb818.Controls.Add(Me.Label28)
        Me.gb818.Controls.Add(Me.txtQ)
        Me.gb818.Controls.Add(Me.txtM)
        Me.gb818.Controls.Add(Me.Label29)
        Me.gb818.Controls.Add(Me.Label30)
        Me.gb818.Controls.Add(Me.Label6456)
        Me.gb818.Controls.Add(Me.ComboAnnuityType)
        Me.gb818.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gb818.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb818.ForeColor = System.Drawing.Color.Black
        Me.gb818.Location = New System.Drawing.Point(7, 1)
        Me.gb818.Name = "gb818"
        Me.gb818.Size = New System.Drawing.Size(792, 94)
        Me.gb818.TabIndex = 20
        Me.gb818.TabStop = False
        Me.gb818.Text = "Annuity Type:"
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(762, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "X"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(4, 53)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(93, 16)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Annuity Rs. :"
        '
        'txtY
        '
        Me.txtY.BackColor = System.Drawing.Color.White
        Me.txtY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtY.Location = New System.Drawing.Point(147, 50)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(113, 21)
        Me.txtY.TabIndex = 3
        '
        'txtH
        '
        Me.txtH.BackColor = System.Drawing.Color.White
        Me.txtH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtH.Location = New System.Drawing.Point(315, 50)
        Me.txtH.Name = "txtH"
        Me.txtH.Size = New System.Drawing.Size(108, 21)
        Me.txtH.TabIndex = 4
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(280, 52)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(31, 16)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "Hly"
        '
        'txtQ
        '
        Me.txtQ.BackColor = System.Drawing.Color.White
        Me.txtQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQ.Location = New System.Drawing.Point(468, 50)
        Me.txtQ.Name = "txtQ"
        Me.txtQ.Size = New System.Drawing.Size(107, 21)
        Me.txtQ.TabIndex = 6
        '
        'txtM
        '
        Me.txtM.BackColor = System.Drawing.Color.White
        Me.txtM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtM.Location = New System.Drawing.Point(636, 48)
        Me.txtM.Name = "txtM"
        Me.txtM.Size = New System.Drawing.Size(97, 21)
        Me.txtM.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(591, 51)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 16)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "Mly"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(423, 54)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(31, 16)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "Qly"
        '
        'Label6456
        '
        Me.Label6456.AutoSize = True
        Me.Label6456.BackColor = System.Drawing.Color.Transparent
        Me.Label6456.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6456.ForeColor = System.Drawing.Color.Black
        Me.Label6456.Location = New System.Drawing.Point(117, 52)
        Me.Label6456.Name = "Label6456"
        Me.Label6456.Size = New System.Drawing.Size(30, 16)
        Me.Label6456.TabIndex = 2
        Me.Label6456.Text = "Yly"
        '
        'ComboAnnuityType
        '
        Me.ComboAnnuityType.BackColor = System.Drawing.Color.White
        Me.ComboAnnuityType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAnnuityType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboAnnuityType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboAnnuityType.FormattingEnabled = True
        Me.ComboAnnuityType.Items.AddRange(New Object() {"01. Life Annuity", "02. For 5 Years Certain and Life thereafter", "03. For 10 Years Certain and Life thereafter", "04. For 15 Years Certain and Life thereafter", "05. For 20 Years Certain and Life thereafter", "06. Life Annuity with return of Purchase Price", "07. Life Annuity increasing @ 3% per year", "08. Jt. Life Last Survivor with 50% for Spouse after  death of annuitant", "09. Jt. Life Last Survivor with 100% for Spouse after death of annuitant", "10. Jt. Life Last Survivor with 100% for Spouse after death of annuitant With Return of Purchase Price on death of last survivor."})
        Me.ComboAnnuityType.Location = New System.Drawing.Point(12, 19)
        Me.ComboAnnuityType.Name = "ComboAnnuityType"
        Me.ComboAnnuityType.Size = New System.Drawing.Size(721, 23)
        Me.ComboAnnuityType.TabIndex = 0
        Me.ComboAnnuityType.Tag = ""
        '
        'QuotPanel
        '
        Me.QuotPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.QuotPanel.Controls.Add(Me.Button7)
        Me.QuotPanel.Controls.Add(Me.OldQT)
        Me.QuotPanel.Location = New System.Drawing.Point(-1000, 144)
        Me.QuotPanel.Name = "QuotPanel"
        Me.QuotPanel.Size = New System.Drawing.Size(718, 224)
        Me.QuotPanel.TabIndex = 691
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(642, 4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(59, 21)
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "X"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'OldQT
        '
        Me.OldQT.AllowUserToAddRows = False
        Me.OldQT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.OldQT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column10, Me.Column11, Me.Column13, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.OldQT.Location = New System.Drawing.Point(20, 28)
        Me.OldQT.Name = "OldQT"
        Me.OldQT.Size = New System.Drawing.Size(678, 183)
        Me.OldQT.TabIndex = 0
        '
        'Column10
        '
        Me.Column10.HeaderText = "Q id"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 90
        '
        'Column11
        '
        Me.Column11.HeaderText = "Name"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 150
        '
        'Column13
        '
        Me.Column13.HeaderText = "Age"
        Me.Column13.Name = "Column13"
        Me.Column13.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "Plan"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "Term"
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
        Me.Column4.HeaderText = "SA"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 80
        '
        'Column5
        '
        Me.Column5.HeaderText = "DOC"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 80
        '
        'DVPlan
        '
        Me.DVPlan.AllowUserToAddRows = False
        Me.DVPlan.BackgroundColor = System.Drawing.Color.DarkGray
        Me.DVPlan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn22, Me.Column31, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.Column32, Me.Column33, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn36, Me.Column34, Me.Column35, Me.Column36, Me.Column37, Me.Column38, Me.Column40, Me.Column41, Me.Column42, Me.Column43, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Column7, Me.Column8, Me.Column9, Me.Column6, Me.Column12, Me.Column14})
        Me.DVPlan.Columns.Add("Column28", "Loyalty")
        Me.DVPlan.Columns.Add("Column29", "Saved")
        Me.DVPlan.Columns.Add("Column30", "TR")
        Me.DVPlan.Columns.Add("Column31", "PWB")
        Me.DVPlan.Columns.Add("Column32", "Yly Premium")
        Me.DVPlan.Location = New System.Drawing.Point(3, 555)
        Me.DVPlan.Name = "DVPlan"
        Me.DVPlan.RowHeadersVisible = False
        Me.DVPlan.Size = New System.Drawing.Size(1040, 140)
        Me.DVPlan.TabIndex = 692
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Plan"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Width = 50
        '
        'Column31
        '
        Me.Column31.HeaderText = "Age"
        Me.Column31.Name = "Column31"
        Me.Column31.Visible = False
        Me.Column31.Width = 50
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "Term"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Width = 50
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "PPT"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Width = 50
        '
        'Column32
        '
        Me.Column32.HeaderText = "DOC"
        Me.Column32.Name = "Column32"
        Me.Column32.Visible = False
        Me.Column32.Width = 80
        '
        'Column33
        '
        Me.Column33.HeaderText = "SO"
        Me.Column33.Name = "Column33"
        Me.Column33.Visible = False
        Me.Column33.Width = 50
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Sum Assured"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Width = 90
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "Yearly Premium"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.Visible = False
        Me.DataGridViewTextBoxColumn37.Width = 90
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "Acc. Sum Assured"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.Width = 90
        '
        'Column34
        '
        Me.Column34.HeaderText = "DAB Yes No"
        Me.Column34.Name = "Column34"
        Me.Column34.Visible = False
        Me.Column34.Width = 90
        '
        'Column35
        '
        Me.Column35.HeaderText = "TAX"
        Me.Column35.Name = "Column35"
        Me.Column35.Visible = False
        Me.Column35.Width = 60
        '
        'Column36
        '
        Me.Column36.HeaderText = "Mode"
        Me.Column36.Name = "Column36"
        Me.Column36.Visible = False
        Me.Column36.Width = 60
        '
        'Column37
        '
        Me.Column37.HeaderText = "Bonus"
        Me.Column37.Name = "Column37"
        Me.Column37.Visible = False
        Me.Column37.Width = 60
        '
        'Column38
        '
        Me.Column38.HeaderText = "BonusChange"
        Me.Column38.Name = "Column38"
        Me.Column38.Visible = False
        Me.Column38.Width = 60
        '
        'Column40
        '
        Me.Column40.HeaderText = "Yly"
        Me.Column40.Name = "Column40"
        Me.Column40.Width = 90
        '
        'Column41
        '
        Me.Column41.HeaderText = "Hly"
        Me.Column41.Name = "Column41"
        Me.Column41.Width = 90
        '
        'Column42
        '
        Me.Column42.HeaderText = "Qly"
        Me.Column42.Name = "Column42"
        Me.Column42.Width = 90
        '
        'Column43
        '
        Me.Column43.HeaderText = "ECS"
        Me.Column43.Name = "Column43"
        Me.Column43.Width = 80
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Sgl"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Daily"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Bonus"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "FAB"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "Ctitle"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "CName"
        Me.Column8.Name = "Column8"
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "DAge"
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "PenNo"
        Me.Column6.Name = "Column6"
        '
        'Column12
        '
        Me.Column12.HeaderText = "PenMaturty"
        Me.Column12.Name = "Column12"
        '
        'Column14
        '
        Me.Column14.HeaderText = "PenMode"
        Me.Column14.Name = "Column14"
        '
        'Button6
        '
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(296, 16)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(20, 20)
        Me.Button6.TabIndex = 693
        Me.Button6.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47})
        Me.DataGridView1.Location = New System.Drawing.Point(1057, 239)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(427, 205)
        Me.DataGridView1.TabIndex = 694
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "Year"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "Natural"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "Accidental"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = "Premium"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "Tax"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.HeaderText = "Total Premium"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "Surrender Value"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.HeaderText = "Loan Value"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = "Maturity"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn48, Me.DataGridViewTextBoxColumn49, Me.DataGridViewTextBoxColumn50, Me.DataGridViewTextBoxColumn51, Me.DataGridViewTextBoxColumn62, Me.DataGridViewTextBoxColumn63, Me.DataGridViewTextBoxColumn64, Me.DataGridViewTextBoxColumn65, Me.DataGridViewTextBoxColumn66, Me.DataGridViewTextBoxColumn67, Me.DataGridViewTextBoxColumn68})
        Me.DataGridView2.Location = New System.Drawing.Point(1082, 16)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(258, 97)
        Me.DataGridView2.TabIndex = 695
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.HeaderText = "Year"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.HeaderText = "Natural"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        '
        'DataGridViewTextBoxColumn51
        '
        Me.DataGridViewTextBoxColumn51.HeaderText = "Accidental"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        '
        'DataGridViewTextBoxColumn62
        '
        Me.DataGridViewTextBoxColumn62.HeaderText = "Premium"
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        '
        'DataGridViewTextBoxColumn63
        '
        Me.DataGridViewTextBoxColumn63.HeaderText = "Tax"
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        '
        'DataGridViewTextBoxColumn64
        '
        Me.DataGridViewTextBoxColumn64.HeaderText = "Total Premium"
        Me.DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
        '
        'DataGridViewTextBoxColumn65
        '
        Me.DataGridViewTextBoxColumn65.HeaderText = "Surrender Value"
        Me.DataGridViewTextBoxColumn65.Name = "DataGridViewTextBoxColumn65"
        '
        'DataGridViewTextBoxColumn66
        '
        Me.DataGridViewTextBoxColumn66.HeaderText = "Loan Value"
        Me.DataGridViewTextBoxColumn66.Name = "DataGridViewTextBoxColumn66"
        '
        'DataGridViewTextBoxColumn67
        '
        Me.DataGridViewTextBoxColumn67.HeaderText = "Maturity"
        Me.DataGridViewTextBoxColumn67.Name = "DataGridViewTextBoxColumn67"
        '
        'DataGridViewTextBoxColumn68
        '
        Me.DataGridViewTextBoxColumn68.HeaderText = "Recied"
        Me.DataGridViewTextBoxColumn68.Name = "DataGridViewTextBoxColumn68"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Location = New System.Drawing.Point(-1000, 198)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(364, 145)
        Me.Panel2.TabIndex = 698
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Maroon
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(330, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(30, 20)
        Me.btnClose.TabIndex = 698
        Me.btnClose.Text = "X"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.PeachPuff
        Me.Panel3.Controls.Add(Me.SO2)
        Me.Panel3.Controls.Add(Me.btnShow)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.txtMat2)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.txtProAmount)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Location = New System.Drawing.Point(3, 22)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(358, 120)
        Me.Panel3.TabIndex = 0
        '
        'SO2
        '
        Me.SO2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SO2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SO2.FormattingEnabled = True
        Me.SO2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.SO2.Location = New System.Drawing.Point(130, 31)
        Me.SO2.Name = "SO2"
        Me.SO2.Size = New System.Drawing.Size(46, 23)
        Me.SO2.TabIndex = 698
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.Maroon
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.ForeColor = System.Drawing.Color.White
        Me.btnShow.Location = New System.Drawing.Point(255, 83)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(80, 26)
        Me.btnShow.TabIndex = 697
        Me.btnShow.Text = "Show"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Maroon
        Me.Label37.Location = New System.Drawing.Point(7, 88)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(125, 16)
        Me.Label37.TabIndex = 85
        Me.Label37.Text = "Maturity Amount :"
        '
        'txtMat2
        '
        Me.txtMat2.BackColor = System.Drawing.Color.White
        Me.txtMat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMat2.Location = New System.Drawing.Point(130, 86)
        Me.txtMat2.Name = "txtMat2"
        Me.txtMat2.Size = New System.Drawing.Size(119, 21)
        Me.txtMat2.TabIndex = 84
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Maroon
        Me.Label36.Location = New System.Drawing.Point(7, 60)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(126, 16)
        Me.Label36.TabIndex = 83
        Me.Label36.Text = "Return Per Year :"
        '
        'txtProAmount
        '
        Me.txtProAmount.BackColor = System.Drawing.Color.White
        Me.txtProAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProAmount.Location = New System.Drawing.Point(130, 59)
        Me.txtProAmount.Name = "txtProAmount"
        Me.txtProAmount.Size = New System.Drawing.Size(119, 21)
        Me.txtProAmount.TabIndex = 82
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Maroon
        Me.Label35.Location = New System.Drawing.Point(7, 33)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(121, 16)
        Me.Label35.TabIndex = 80
        Me.Label35.Text = "Settlement         :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(39, 4)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(268, 15)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Projected Maturity For Settlement Return"
        '
        'txtTP
        '
        Me.txtTP.BackColor = System.Drawing.Color.White
        Me.txtTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTP.Location = New System.Drawing.Point(95, 172)
        Me.txtTP.MaxLength = 2
        Me.txtTP.Name = "txtTP"
        Me.txtTP.Size = New System.Drawing.Size(54, 21)
        Me.txtTP.TabIndex = 699
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Maroon
        Me.Label38.Location = New System.Drawing.Point(15, 175)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(58, 13)
        Me.Label38.TabIndex = 700
        Me.Label38.Text = "T.P.Rate"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Maroon
        Me.Label39.Location = New System.Drawing.Point(631, 45)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(111, 16)
        Me.Label39.TabIndex = 704
        Me.Label39.Text = "S.A. Difference"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Maroon
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.White
        Me.Button11.Location = New System.Drawing.Point(820, 9)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(110, 26)
        Me.Button11.TabIndex = 697
        Me.Button11.Text = "Remove Plan"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Column15
        '
        Me.Column15.HeaderText = "Term"
        Me.Column15.Name = "Column15"
        Me.Column15.Width = 40
        '
        'Column16
        '
        Me.Column16.HeaderText = "TP Rate"
        Me.Column16.Name = "Column16"
        Me.Column16.Width = 60
        '
        'Column17
        '
        Me.Column17.HeaderText = "1,00,000"
        Me.Column17.Name = "Column17"
        '
        'Column18
        '
        Me.Column18.HeaderText = "1,05,000"
        Me.Column18.Name = "Column18"
        '
        'Column19
        '
        Me.Column19.HeaderText = "1,10,000"
        Me.Column19.Name = "Column19"
        '
        'ComboFor834
        '
        Me.ComboFor834.BackColor = System.Drawing.Color.White
        Me.ComboFor834.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFor834.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboFor834.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboFor834.ForeColor = System.Drawing.Color.Black
        Me.ComboFor834.FormattingEnabled = True
        Me.ComboFor834.Items.AddRange(New Object() {"No Survival Benefit", "5% SA Every 5 Year", "10% SA Every 5 Year", "15% SA Every 5 Year"})
        Me.ComboFor834.Location = New System.Drawing.Point(147, 86)
        Me.ComboFor834.Name = "ComboFor834"
        Me.ComboFor834.Size = New System.Drawing.Size(192, 23)
        Me.ComboFor834.TabIndex = 704
        Me.ComboFor834.Visible = False
        '
        'lbl834
        '
        Me.lbl834.AutoSize = True
        Me.lbl834.BackColor = System.Drawing.Color.Transparent
        Me.lbl834.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl834.ForeColor = System.Drawing.Color.Maroon
        Me.lbl834.Location = New System.Drawing.Point(17, 91)
        Me.lbl834.Name = "lbl834"
        Me.lbl834.Size = New System.Drawing.Size(70, 13)
        Me.lbl834.TabIndex = 705
        Me.lbl834.Text = "SB For 834"
        Me.lbl834.Visible = False
        '
        'DataGridView1Pen
        '
        Me.DataGridView1Pen.AllowUserToAddRows = False
        Me.DataGridView1Pen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1Pen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.DataGridView1Pen.Location = New System.Drawing.Point(1048, 134)
        Me.DataGridView1Pen.Name = "DataGridView1Pen"
        Me.DataGridView1Pen.Size = New System.Drawing.Size(193, 205)
        Me.DataGridView1Pen.TabIndex = 706
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Year"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Natural"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Accidental"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Premium"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Tax"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Total Premium"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Surrender Value"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Loan Value"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Maturity"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(1046, 58)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(75, 23)
        Me.Button13.TabIndex = 707
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Visible = False
        '
        'ComboFor905
        '
        Me.ComboFor905.BackColor = System.Drawing.Color.White
        Me.ComboFor905.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFor905.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboFor905.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboFor905.ForeColor = System.Drawing.Color.Black
        Me.ComboFor905.FormattingEnabled = True
        Me.ComboFor905.Items.AddRange(New Object() {"Level Sum Insured : The Basic Sum Assured remains same throughout the term.", "Increasing Sum Insured : 10% increase in Sum assured for 1st 5 Yr or till diagnosis of specified cancer."})
        Me.ComboFor905.Location = New System.Drawing.Point(693, 78)
        Me.ComboFor905.Name = "ComboFor905"
        Me.ComboFor905.Size = New System.Drawing.Size(345, 23)
        Me.ComboFor905.TabIndex = 709
        Me.ComboFor905.Visible = False
        '
        'lbl905
        '
        Me.lbl905.AutoSize = True
        Me.lbl905.BackColor = System.Drawing.Color.Transparent
        Me.lbl905.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl905.ForeColor = System.Drawing.Color.Maroon
        Me.lbl905.Location = New System.Drawing.Point(572, 80)
        Me.lbl905.Name = "lbl905"
        Me.lbl905.Size = New System.Drawing.Size(106, 13)
        Me.lbl905.TabIndex = 710
        Me.lbl905.Text = "Option (Plan 905)"
        Me.lbl905.Visible = False
        '
        'lblSex
        '
        Me.lblSex.AutoSize = True
        Me.lblSex.BackColor = System.Drawing.Color.Transparent
        Me.lblSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSex.ForeColor = System.Drawing.Color.Maroon
        Me.lblSex.Location = New System.Drawing.Point(20, 113)
        Me.lblSex.Name = "lblSex"
        Me.lblSex.Size = New System.Drawing.Size(48, 13)
        Me.lblSex.TabIndex = 712
        Me.lblSex.Text = "Gender"
        Me.lblSex.Visible = False
        '
        'ComboSex
        '
        Me.ComboSex.BackColor = System.Drawing.Color.White
        Me.ComboSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSex.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSex.ForeColor = System.Drawing.Color.Black
        Me.ComboSex.FormattingEnabled = True
        Me.ComboSex.Items.AddRange(New Object() {"Male", "Female"})
        Me.ComboSex.Location = New System.Drawing.Point(146, 112)
        Me.ComboSex.Name = "ComboSex"
        Me.ComboSex.Size = New System.Drawing.Size(192, 23)
        Me.ComboSex.TabIndex = 711
        Me.ComboSex.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(207, 148)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 714
        Me.Label14.Text = "Mode"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ClientSize = New System.Drawing.Size(1046, 745)
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.txtTSA)
        Me.Panel4.Controls.Add(Me.txtTY)
        Me.Panel4.Controls.Add(Me.txtTS)
        Me.Panel4.Controls.Add(Me.txtGTotal)
        Me.Panel4.Controls.Add(Me.MatValShow)
        Me.Panel4.Controls.Add(Me.Button11)
        Me.Panel4.Location = New System.Drawing.Point(3, 698)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1040, 44)
        Me.Panel4.TabIndex = 720
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(236, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Total  SA / Yearly / Single / Grand Total"
        '
        'txtTSA
        '
        Me.txtTSA.Location = New System.Drawing.Point(250, 11)
        Me.txtTSA.Name = "txtTSA"
        Me.txtTSA.ReadOnly = True
        Me.txtTSA.Size = New System.Drawing.Size(100, 20)
        Me.txtTSA.TabIndex = 1
        '
        'txtTY
        '
        Me.txtTY.Location = New System.Drawing.Point(356, 11)
        Me.txtTY.Name = "txtTY"
        Me.txtTY.ReadOnly = True
        Me.txtTY.Size = New System.Drawing.Size(100, 20)
        Me.txtTY.TabIndex = 2
        '
        'txtTS
        '
        Me.txtTS.Location = New System.Drawing.Point(462, 11)
        Me.txtTS.Name = "txtTS"
        Me.txtTS.ReadOnly = True
        Me.txtTS.Size = New System.Drawing.Size(100, 20)
        Me.txtTS.TabIndex = 3
        '
        'txtGTotal
        '
        Me.txtGTotal.Location = New System.Drawing.Point(568, 11)
        Me.txtGTotal.Name = "txtGTotal"
        Me.txtGTotal.ReadOnly = True
        Me.txtGTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtGTotal.TabIndex = 4
        '
        'MatValShow
        '
        Me.MatValShow.AutoSize = True
        Me.MatValShow.Location = New System.Drawing.Point(680, 13)
        Me.MatValShow.Name = "MatValShow"
        Me.MatValShow.Size = New System.Drawing.Size(120, 17)
        Me.MatValShow.TabIndex = 5
        Me.MatValShow.Text = "Show Maturity Value"
        Me.MatValShow.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Location = New System.Drawing.Point(-1000, 698)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(10, 10)
        Me.Panel5.TabIndex = 721
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.ComboFor905)
        Me.Controls.Add(Me.lblSex)
        Me.Controls.Add(Me.ComboSex)
        Me.Controls.Add(Me.lbl905)
        Me.Controls.Add(Me.CbPPT)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.DataGridView1Pen)
        Me.Controls.Add(Me.lbl834)
        Me.Controls.Add(Me.ComboFor834)
        Me.Controls.Add(Me.txtTP)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.DVPlan)
        Me.Controls.Add(Me.QuotPanel)
        Me.Controls.Add(Me.AnnuPanel)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtLoyal)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtFAB)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtBonus)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DOC)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CbMode)
        Me.Controls.Add(Me.ComboTRH)
        Me.Controls.Add(Me.CbTerm)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.CbPlan)
        Me.Controls.Add(Me.Label656)
        Me.Controls.Add(Me.QID)
        Me.Controls.Add(Me.txttitle)
        Me.Controls.Add(Me.DOB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNane)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPlan)
        Me.Controls.Add(Me.Label14)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "NewSelfMixPlan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Self Mix Plan"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.PnelReturn.ResumeLayout(False)
        Me.PnelReturn.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.CirPanel.ResumeLayout(False)
        Me.CirPanel.PerformLayout()
        Me.AnnuPanel.ResumeLayout(False)
        Me.gb818.ResumeLayout(False)
        Me.gb818.PerformLayout()
        Me.QuotPanel.ResumeLayout(False)
        CType(Me.OldQT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DVPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DataGridView1Pen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
