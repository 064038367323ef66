Imports Microsoft.VisualBasic.CompilerServices

Partial Class POLICY_MASTER
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(POLICY_MASTER))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnPenalClose = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnAddPlan = New System.Windows.Forms.Button()
        Me.txtMinorsName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnCalPrm = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ComboBRANCHCODE = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNominee = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtNomineeRelationship = New System.Windows.Forms.ComboBox()
        Me.txtVDmm = New System.Windows.Forms.ComboBox()
        Me.txtVDdd = New System.Windows.Forms.ComboBox()
        Me.txtAppointeeName = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.COMBODOCODE = New System.Windows.Forms.ComboBox()
        Me.txtPlanCode = New System.Windows.Forms.ComboBox()
        Me.txtVDyyyy = New System.Windows.Forms.ComboBox()
        Me.ComboCompany = New System.Windows.Forms.ComboBox()
        Me.ComboAgencyCode = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtDefPeriod = New System.Windows.Forms.TextBox()
        Me.ComboAgeProof = New System.Windows.Forms.ComboBox()
        Me.panelFM = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.panelbtnExitn = New System.Windows.Forms.Button()
        Me.txtadress = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtstreet = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtcity = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.DGV_Pol = New System.Windows.Forms.DataGridView()
        Me.txtSA = New System.Windows.Forms.TextBox()
        Me.txtPrmTerm = New System.Windows.Forms.TextBox()
        Me.txtPolTerm = New System.Windows.Forms.TextBox()
        Me.ComboMode = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtFUPMM = New System.Windows.Forms.ComboBox()
        Me.txtFUPyyyy = New System.Windows.Forms.ComboBox()
        Me.txtDOBdd = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDOCmm = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPolicyNumber = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDOByyyy = New System.Windows.Forms.ComboBox()
        Me.txtDOBmm = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDOCyyyy = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDOCdd = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtPMCustomerName = New System.Windows.Forms.TextBox()
        Me.txtTotalModalPremium = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtPlanName = New System.Windows.Forms.TextBox()
        Me.ComboStatusCode = New System.Windows.Forms.ComboBox()
        Me.Statustypetxt = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txt_totalpol = New System.Windows.Forms.TextBox()
        Me.btnUpdateRiders = New System.Windows.Forms.Button()
        Me.btnBCM = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.btn_printlist = New System.Windows.Forms.Button()
        Me.txtSrchFamCode = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtpolicyNoHunted = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.SrchPlanCode = New System.Windows.Forms.TextBox()
        Me.btnCLEAR = New System.Windows.Forms.Button()
        Me.txtSrchCusCode = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnSAVE = New System.Windows.Forms.Button()
        Me.txtPMCustomerCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelFM.SuspendLayout()
        CType(Me.DGV_Pol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnPenalClose)
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Location = New System.Drawing.Point(1052, 34)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(176, 55)
        Me.Panel2.TabIndex = 94
        '
        'btnPenalClose
        '
        Me.btnPenalClose.Location = New System.Drawing.Point(48, 11)
        Me.btnPenalClose.Name = "btnPenalClose"
        Me.btnPenalClose.Size = New System.Drawing.Size(75, 23)
        Me.btnPenalClose.TabIndex = 0
        Me.btnPenalClose.Text = "Button1"
        Me.btnPenalClose.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(-202, 11)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(389, 81)
        Me.DataGridView1.TabIndex = 4
        '
        'btnAddPlan
        '
        Me.btnAddPlan.Location = New System.Drawing.Point(1119, 344)
        Me.btnAddPlan.Name = "btnAddPlan"
        Me.btnAddPlan.Size = New System.Drawing.Size(75, 23)
        Me.btnAddPlan.TabIndex = 93
        Me.btnAddPlan.Text = "ADD PLAN"
        Me.btnAddPlan.UseVisualStyleBackColor = True
        '
        'txtMinorsName
        '
        Me.txtMinorsName.Location = New System.Drawing.Point(128, 124)
        Me.txtMinorsName.Name = "txtMinorsName"
        Me.txtMinorsName.Size = New System.Drawing.Size(310, 20)
        Me.txtMinorsName.TabIndex = 43
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(234, 184)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 13)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "Relationship"
        '
        'btnCalPrm
        '
        Me.btnCalPrm.Location = New System.Drawing.Point(1057, 379)
        Me.btnCalPrm.Name = "btnCalPrm"
        Me.btnCalPrm.Size = New System.Drawing.Size(40, 54)
        Me.btnCalPrm.TabIndex = 91
        Me.btnCalPrm.Text = "Calculate Prm"
        Me.btnCalPrm.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(48, 294)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 53
        Me.Label20.Text = "VESTING DT"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(8, 184)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 13)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "Nominee Name"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(6, 242)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 13)
        Me.Label31.TabIndex = 17
        Me.Label31.Text = "Branch Code"
        '
        'ComboBRANCHCODE
        '
        Me.ComboBRANCHCODE.FormattingEnabled = True
        Me.ComboBRANCHCODE.Location = New System.Drawing.Point(101, 237)
        Me.ComboBRANCHCODE.Name = "ComboBRANCHCODE"
        Me.ComboBRANCHCODE.Size = New System.Drawing.Size(127, 21)
        Me.ComboBRANCHCODE.TabIndex = 14
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(7, 210)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 13)
        Me.Label24.TabIndex = 46
        Me.Label24.Text = "Agency Code"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(238, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "PLAN CODE"
        '
        'txtNominee
        '
        Me.txtNominee.Location = New System.Drawing.Point(103, 181)
        Me.txtNominee.Name = "txtNominee"
        Me.txtNominee.Size = New System.Drawing.Size(125, 20)
        Me.txtNominee.TabIndex = 24
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Controls.Add(Me.txtNomineeRelationship)
        Me.GroupBox2.Controls.Add(Me.txtMinorsName)
        Me.GroupBox2.Controls.Add(Me.txtVDmm)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.ComboBRANCHCODE)
        Me.GroupBox2.Controls.Add(Me.txtVDdd)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtAppointeeName)
        Me.GroupBox2.Controls.Add(Me.txtNominee)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.COMBODOCODE)
        Me.GroupBox2.Controls.Add(Me.txtPlanCode)
        Me.GroupBox2.Controls.Add(Me.txtVDyyyy)
        Me.GroupBox2.Controls.Add(Me.ComboCompany)
        Me.GroupBox2.Controls.Add(Me.ComboAgencyCode)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.txtDefPeriod)
        Me.GroupBox2.Controls.Add(Me.ComboAgeProof)
        Me.GroupBox2.Location = New System.Drawing.Point(312, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(459, 275)
        Me.GroupBox2.TabIndex = 105
        Me.GroupBox2.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(91, 15)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(282, 101)
        Me.PictureBox2.TabIndex = 87
        Me.PictureBox2.TabStop = False
        '
        'txtNomineeRelationship
        '
        Me.txtNomineeRelationship.FormattingEnabled = True
        Me.txtNomineeRelationship.Location = New System.Drawing.Point(316, 180)
        Me.txtNomineeRelationship.Name = "txtNomineeRelationship"
        Me.txtNomineeRelationship.Size = New System.Drawing.Size(123, 21)
        Me.txtNomineeRelationship.TabIndex = 83
        '
        'txtVDmm
        '
        Me.txtVDmm.FormattingEnabled = True
        Me.txtVDmm.Location = New System.Drawing.Point(200, 294)
        Me.txtVDmm.Name = "txtVDmm"
        Me.txtVDmm.Size = New System.Drawing.Size(41, 21)
        Me.txtVDmm.TabIndex = 85
        '
        'txtVDdd
        '
        Me.txtVDdd.FormattingEnabled = True
        Me.txtVDdd.Location = New System.Drawing.Point(157, 293)
        Me.txtVDdd.Name = "txtVDdd"
        Me.txtVDdd.Size = New System.Drawing.Size(40, 21)
        Me.txtVDdd.TabIndex = 84
        '
        'txtAppointeeName
        '
        Me.txtAppointeeName.Location = New System.Drawing.Point(128, 325)
        Me.txtAppointeeName.Name = "txtAppointeeName"
        Me.txtAppointeeName.Size = New System.Drawing.Size(166, 20)
        Me.txtAppointeeName.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(234, 156)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Def . Period"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(234, 213)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 13)
        Me.Label30.TabIndex = 20
        Me.Label30.Text = "D.O.  Code"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(40, 325)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 13)
        Me.Label29.TabIndex = 47
        Me.Label29.Text = "APPOINTEE"
        '
        'COMBODOCODE
        '
        Me.COMBODOCODE.FormattingEnabled = True
        Me.COMBODOCODE.Location = New System.Drawing.Point(316, 208)
        Me.COMBODOCODE.Name = "COMBODOCODE"
        Me.COMBODOCODE.Size = New System.Drawing.Size(122, 21)
        Me.COMBODOCODE.TabIndex = 19
        '
        'txtPlanCode
        '
        Me.txtPlanCode.FormattingEnabled = True
        Me.txtPlanCode.Location = New System.Drawing.Point(316, 234)
        Me.txtPlanCode.Name = "txtPlanCode"
        Me.txtPlanCode.Size = New System.Drawing.Size(123, 21)
        Me.txtPlanCode.TabIndex = 25
        '
        'txtVDyyyy
        '
        Me.txtVDyyyy.FormattingEnabled = True
        Me.txtVDyyyy.Location = New System.Drawing.Point(242, 294)
        Me.txtVDyyyy.Name = "txtVDyyyy"
        Me.txtVDyyyy.Size = New System.Drawing.Size(50, 21)
        Me.txtVDyyyy.TabIndex = 86
        '
        'ComboCompany
        '
        Me.ComboCompany.FormattingEnabled = True
        Me.ComboCompany.Location = New System.Drawing.Point(182, 353)
        Me.ComboCompany.Name = "ComboCompany"
        Me.ComboCompany.Size = New System.Drawing.Size(110, 21)
        Me.ComboCompany.TabIndex = 15
        '
        'ComboAgencyCode
        '
        Me.ComboAgencyCode.FormattingEnabled = True
        Me.ComboAgencyCode.Location = New System.Drawing.Point(102, 210)
        Me.ComboAgencyCode.Name = "ComboAgencyCode"
        Me.ComboAgencyCode.Size = New System.Drawing.Size(126, 21)
        Me.ComboAgencyCode.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(48, 356)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 13)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "COMPANY"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(10, 128)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(112, 13)
        Me.Label27.TabIndex = 42
        Me.Label27.Text = "Life Assd [MINOR]"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(10, 156)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(63, 13)
        Me.Label28.TabIndex = 26
        Me.Label28.Text = "Age Proof"
        '
        'txtDefPeriod
        '
        Me.txtDefPeriod.Location = New System.Drawing.Point(316, 153)
        Me.txtDefPeriod.Name = "txtDefPeriod"
        Me.txtDefPeriod.Size = New System.Drawing.Size(122, 20)
        Me.txtDefPeriod.TabIndex = 29
        '
        'ComboAgeProof
        '
        Me.ComboAgeProof.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboAgeProof.FormattingEnabled = True
        Me.ComboAgeProof.Location = New System.Drawing.Point(103, 150)
        Me.ComboAgeProof.Name = "ComboAgeProof"
        Me.ComboAgeProof.Size = New System.Drawing.Size(125, 24)
        Me.ComboAgeProof.TabIndex = 28
        '
        'panelFM
        '
        Me.panelFM.Controls.Add(Me.Label33)
        Me.panelFM.Controls.Add(Me.panelbtnExitn)
        Me.panelFM.Controls.Add(Me.txtadress)
        Me.panelFM.Controls.Add(Me.Label26)
        Me.panelFM.Controls.Add(Me.txtstreet)
        Me.panelFM.Controls.Add(Me.Label38)
        Me.panelFM.Controls.Add(Me.txtcity)
        Me.panelFM.Controls.Add(Me.Label39)
        Me.panelFM.Location = New System.Drawing.Point(1052, 95)
        Me.panelFM.Name = "panelFM"
        Me.panelFM.Size = New System.Drawing.Size(142, 139)
        Me.panelFM.TabIndex = 95
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(10, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(90, 13)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "VIEW ADDRESS"
        '
        'panelbtnExitn
        '
        Me.panelbtnExitn.Location = New System.Drawing.Point(210, 109)
        Me.panelbtnExitn.Name = "panelbtnExitn"
        Me.panelbtnExitn.Size = New System.Drawing.Size(75, 23)
        Me.panelbtnExitn.TabIndex = 12
        Me.panelbtnExitn.Text = "Close"
        Me.panelbtnExitn.UseVisualStyleBackColor = True
        '
        'txtadress
        '
        Me.txtadress.Location = New System.Drawing.Point(78, 31)
        Me.txtadress.Name = "txtadress"
        Me.txtadress.Size = New System.Drawing.Size(220, 20)
        Me.txtadress.TabIndex = 11
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(26, 29)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 13)
        Me.Label26.TabIndex = 10
        Me.Label26.Text = "Address"
        '
        'txtstreet
        '
        Me.txtstreet.Location = New System.Drawing.Point(78, 57)
        Me.txtstreet.Name = "txtstreet"
        Me.txtstreet.Size = New System.Drawing.Size(220, 20)
        Me.txtstreet.TabIndex = 9
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(9, 60)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(35, 13)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "Street"
        '
        'txtcity
        '
        Me.txtcity.Location = New System.Drawing.Point(78, 83)
        Me.txtcity.Name = "txtcity"
        Me.txtcity.Size = New System.Drawing.Size(220, 20)
        Me.txtcity.TabIndex = 7
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(11, 87)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(24, 13)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "City"
        '
        'DGV_Pol
        '
        Me.DGV_Pol.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Pol.Location = New System.Drawing.Point(10, 362)
        Me.DGV_Pol.Name = "DGV_Pol"
        Me.DGV_Pol.Size = New System.Drawing.Size(761, 173)
        Me.DGV_Pol.TabIndex = 96
        '
        'txtSA
        '
        Me.txtSA.Location = New System.Drawing.Point(104, 135)
        Me.txtSA.Name = "txtSA"
        Me.txtSA.Size = New System.Drawing.Size(177, 20)
        Me.txtSA.TabIndex = 31
        '
        'txtPrmTerm
        '
        Me.txtPrmTerm.Location = New System.Drawing.Point(102, 76)
        Me.txtPrmTerm.Name = "txtPrmTerm"
        Me.txtPrmTerm.Size = New System.Drawing.Size(47, 20)
        Me.txtPrmTerm.TabIndex = 32
        '
        'txtPolTerm
        '
        Me.txtPolTerm.Location = New System.Drawing.Point(230, 46)
        Me.txtPolTerm.Name = "txtPolTerm"
        Me.txtPolTerm.Size = New System.Drawing.Size(51, 20)
        Me.txtPolTerm.TabIndex = 33
        '
        'ComboMode
        '
        Me.ComboMode.FormattingEnabled = True
        Me.ComboMode.Location = New System.Drawing.Point(207, 75)
        Me.ComboMode.Name = "ComboMode"
        Me.ComboMode.Size = New System.Drawing.Size(74, 21)
        Me.ComboMode.TabIndex = 23
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Controls.Add(Me.txtFUPMM)
        Me.GroupBox1.Controls.Add(Me.txtSA)
        Me.GroupBox1.Controls.Add(Me.txtFUPyyyy)
        Me.GroupBox1.Controls.Add(Me.txtPrmTerm)
        Me.GroupBox1.Controls.Add(Me.txtPolTerm)
        Me.GroupBox1.Controls.Add(Me.txtDOBdd)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtDOCmm)
        Me.GroupBox1.Controls.Add(Me.ComboMode)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtPolicyNumber)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtDOByyyy)
        Me.GroupBox1.Controls.Add(Me.txtDOBmm)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtDOCyyyy)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtDOCdd)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtPMCustomerName)
        Me.GroupBox1.Controls.Add(Me.txtTotalModalPremium)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(294, 275)
        Me.GroupBox1.TabIndex = 107
        Me.GroupBox1.TabStop = False
        '
        'txtFUPMM
        '
        Me.txtFUPMM.FormattingEnabled = True
        Me.txtFUPMM.Location = New System.Drawing.Point(103, 241)
        Me.txtFUPMM.Name = "txtFUPMM"
        Me.txtFUPMM.Size = New System.Drawing.Size(60, 21)
        Me.txtFUPMM.TabIndex = 88
        '
        'txtFUPyyyy
        '
        Me.txtFUPyyyy.FormattingEnabled = True
        Me.txtFUPyyyy.Location = New System.Drawing.Point(212, 240)
        Me.txtFUPyyyy.Name = "txtFUPyyyy"
        Me.txtFUPyyyy.Size = New System.Drawing.Size(66, 21)
        Me.txtFUPyyyy.TabIndex = 87
        '
        'txtDOBdd
        '
        Me.txtDOBdd.FormattingEnabled = True
        Me.txtDOBdd.Location = New System.Drawing.Point(103, 166)
        Me.txtDOBdd.Name = "txtDOBdd"
        Me.txtDOBdd.Size = New System.Drawing.Size(42, 21)
        Me.txtDOBdd.TabIndex = 82
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(14, 140)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Sum Assured"
        '
        'txtDOCmm
        '
        Me.txtDOCmm.FormattingEnabled = True
        Me.txtDOCmm.Location = New System.Drawing.Point(167, 204)
        Me.txtDOCmm.Name = "txtDOCmm"
        Me.txtDOCmm.Size = New System.Drawing.Size(39, 21)
        Me.txtDOCmm.TabIndex = 81
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(157, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "MODE"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(14, 81)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "PPT"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(187, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 57
        Me.Label9.Text = "TERM"
        '
        'txtPolicyNumber
        '
        Me.txtPolicyNumber.Location = New System.Drawing.Point(101, 46)
        Me.txtPolicyNumber.Name = "txtPolicyNumber"
        Me.txtPolicyNumber.Size = New System.Drawing.Size(85, 20)
        Me.txtPolicyNumber.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(14, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 61
        Me.Label3.Text = "Policy No."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(13, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Date Of Birth"
        '
        'txtDOByyyy
        '
        Me.txtDOByyyy.FormattingEnabled = True
        Me.txtDOByyyy.Location = New System.Drawing.Point(227, 166)
        Me.txtDOByyyy.Name = "txtDOByyyy"
        Me.txtDOByyyy.Size = New System.Drawing.Size(52, 21)
        Me.txtDOByyyy.TabIndex = 36
        '
        'txtDOBmm
        '
        Me.txtDOBmm.FormattingEnabled = True
        Me.txtDOBmm.Location = New System.Drawing.Point(167, 166)
        Me.txtDOBmm.Name = "txtDOBmm"
        Me.txtDOBmm.Size = New System.Drawing.Size(41, 21)
        Me.txtDOBmm.TabIndex = 37
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(14, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 13)
        Me.Label21.TabIndex = 63
        Me.Label21.Text = "Name"
        '
        'txtDOCyyyy
        '
        Me.txtDOCyyyy.FormattingEnabled = True
        Me.txtDOCyyyy.Location = New System.Drawing.Point(227, 204)
        Me.txtDOCyyyy.Name = "txtDOCyyyy"
        Me.txtDOCyyyy.Size = New System.Drawing.Size(52, 21)
        Me.txtDOCyyyy.TabIndex = 38
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(14, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "Premium"
        '
        'txtDOCdd
        '
        Me.txtDOCdd.FormattingEnabled = True
        Me.txtDOCdd.Location = New System.Drawing.Point(103, 204)
        Me.txtDOCdd.Name = "txtDOCdd"
        Me.txtDOCdd.Size = New System.Drawing.Size(45, 21)
        Me.txtDOCdd.TabIndex = 41
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(12, 208)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Date Of Comm."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(12, 248)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 13)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "FUP"
        '
        'txtPMCustomerName
        '
        Me.txtPMCustomerName.Enabled = False
        Me.txtPMCustomerName.Location = New System.Drawing.Point(102, 12)
        Me.txtPMCustomerName.Name = "txtPMCustomerName"
        Me.txtPMCustomerName.Size = New System.Drawing.Size(179, 20)
        Me.txtPMCustomerName.TabIndex = 45
        '
        'txtTotalModalPremium
        '
        Me.txtTotalModalPremium.Location = New System.Drawing.Point(103, 103)
        Me.txtTotalModalPremium.Name = "txtTotalModalPremium"
        Me.txtTotalModalPremium.Size = New System.Drawing.Size(178, 20)
        Me.txtTotalModalPremium.TabIndex = 27
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(433, 27)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(83, 13)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "Total Number"
        '
        'txtPlanName
        '
        Me.txtPlanName.Location = New System.Drawing.Point(1130, 240)
        Me.txtPlanName.Name = "txtPlanName"
        Me.txtPlanName.Size = New System.Drawing.Size(161, 20)
        Me.txtPlanName.TabIndex = 100
        '
        'ComboStatusCode
        '
        Me.ComboStatusCode.FormattingEnabled = True
        Me.ComboStatusCode.Location = New System.Drawing.Point(1023, 439)
        Me.ComboStatusCode.Name = "ComboStatusCode"
        Me.ComboStatusCode.Size = New System.Drawing.Size(142, 21)
        Me.ComboStatusCode.TabIndex = 98
        '
        'Statustypetxt
        '
        Me.Statustypetxt.Location = New System.Drawing.Point(1171, 439)
        Me.Statustypetxt.Name = "Statustypetxt"
        Me.Statustypetxt.ReadOnly = True
        Me.Statustypetxt.Size = New System.Drawing.Size(120, 20)
        Me.Statustypetxt.TabIndex = 109
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1087, 315)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(107, 23)
        Me.Button1.TabIndex = 99
        Me.Button1.Text = "VIEW ADDRESS"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txt_totalpol
        '
        Me.txt_totalpol.Location = New System.Drawing.Point(436, 43)
        Me.txt_totalpol.Name = "txt_totalpol"
        Me.txt_totalpol.Size = New System.Drawing.Size(68, 20)
        Me.txt_totalpol.TabIndex = 7
        '
        'btnUpdateRiders
        '
        Me.btnUpdateRiders.Location = New System.Drawing.Point(1071, 296)
        Me.btnUpdateRiders.Name = "btnUpdateRiders"
        Me.btnUpdateRiders.Size = New System.Drawing.Size(134, 22)
        Me.btnUpdateRiders.TabIndex = 92
        Me.btnUpdateRiders.Text = "UPDATE RIDERS"
        Me.btnUpdateRiders.UseVisualStyleBackColor = True
        '
        'btnBCM
        '
        Me.btnBCM.Location = New System.Drawing.Point(1057, 328)
        Me.btnBCM.Name = "btnBCM"
        Me.btnBCM.Size = New System.Drawing.Size(168, 23)
        Me.btnBCM.TabIndex = 90
        Me.btnBCM.Text = "BUILD CUSTOMER MASTER"
        Me.btnBCM.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(1040, 485)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 13)
        Me.Label32.TabIndex = 97
        Me.Label32.Text = "STATUS CODE"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(156, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 13)
        Me.Label22.TabIndex = 74
        Me.Label22.Text = "Code"
        '
        'btn_printlist
        '
        Me.btn_printlist.Location = New System.Drawing.Point(1109, 272)
        Me.btn_printlist.Name = "btn_printlist"
        Me.btn_printlist.Size = New System.Drawing.Size(75, 23)
        Me.btn_printlist.TabIndex = 104
        Me.btn_printlist.Text = "Print/View"
        Me.btn_printlist.UseVisualStyleBackColor = True
        '
        'txtSrchFamCode
        '
        Me.txtSrchFamCode.Location = New System.Drawing.Point(336, 43)
        Me.txtSrchFamCode.Name = "txtSrchFamCode"
        Me.txtSrchFamCode.Size = New System.Drawing.Size(70, 20)
        Me.txtSrchFamCode.TabIndex = 80
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(122, 28)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 13)
        Me.Label25.TabIndex = 71
        Me.Label25.Text = "Plan"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(331, 28)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(42, 13)
        Me.Label36.TabIndex = 79
        Me.Label36.Text = "Family"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(213, 27)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(63, 13)
        Me.Label34.TabIndex = 76
        Me.Label34.Text = "Customer "
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(29, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(51, 13)
        Me.Label23.TabIndex = 69
        Me.Label23.Text = "Search "
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(372, 28)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(36, 13)
        Me.Label35.TabIndex = 78
        Me.Label35.Text = "Code"
        '
        'txtpolicyNoHunted
        '
        Me.txtpolicyNoHunted.Location = New System.Drawing.Point(8, 44)
        Me.txtpolicyNoHunted.Name = "txtpolicyNoHunted"
        Me.txtpolicyNoHunted.Size = New System.Drawing.Size(100, 20)
        Me.txtpolicyNoHunted.TabIndex = 68
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(14, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 13)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "Pol.No/Name"
        '
        'SrchPlanCode
        '
        Me.SrchPlanCode.Location = New System.Drawing.Point(117, 44)
        Me.SrchPlanCode.Name = "SrchPlanCode"
        Me.SrchPlanCode.Size = New System.Drawing.Size(79, 20)
        Me.SrchPlanCode.TabIndex = 70
        '
        'btnCLEAR
        '
        Me.btnCLEAR.BackColor = System.Drawing.Color.LightCoral
        Me.btnCLEAR.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCLEAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCLEAR.ForeColor = System.Drawing.Color.White
        Me.btnCLEAR.Location = New System.Drawing.Point(606, 37)
        Me.btnCLEAR.Name = "btnCLEAR"
        Me.btnCLEAR.Size = New System.Drawing.Size(71, 29)
        Me.btnCLEAR.TabIndex = 67
        Me.btnCLEAR.Text = "Clear"
        Me.btnCLEAR.UseVisualStyleBackColor = False
        '
        'txtSrchCusCode
        '
        Me.txtSrchCusCode.Location = New System.Drawing.Point(224, 43)
        Me.txtSrchCusCode.Name = "txtSrchCusCode"
        Me.txtSrchCusCode.Size = New System.Drawing.Size(82, 20)
        Me.txtSrchCusCode.TabIndex = 77
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(274, 27)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(36, 13)
        Me.Label19.TabIndex = 75
        Me.Label19.Text = "Code"
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.Color.LightCoral
        Me.btnDELETE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDELETE.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDELETE.ForeColor = System.Drawing.Color.White
        Me.btnDELETE.Location = New System.Drawing.Point(683, 36)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(76, 30)
        Me.btnDELETE.TabIndex = 66
        Me.btnDELETE.Text = "Delete"
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.txtSrchFamCode)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.btnSAVE)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.btnDELETE)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.btnCLEAR)
        Me.GroupBox3.Controls.Add(Me.txtSrchCusCode)
        Me.GroupBox3.Controls.Add(Me.txtpolicyNoHunted)
        Me.GroupBox3.Controls.Add(Me.SrchPlanCode)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txt_totalpol)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 282)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(759, 74)
        Me.GroupBox3.TabIndex = 106
        Me.GroupBox3.TabStop = False
        '
        'btnSAVE
        '
        Me.btnSAVE.BackColor = System.Drawing.Color.LightCoral
        Me.btnSAVE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSAVE.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSAVE.ForeColor = System.Drawing.Color.White
        Me.btnSAVE.Location = New System.Drawing.Point(522, 37)
        Me.btnSAVE.Name = "btnSAVE"
        Me.btnSAVE.Size = New System.Drawing.Size(78, 30)
        Me.btnSAVE.TabIndex = 65
        Me.btnSAVE.Text = "Update"
        Me.btnSAVE.UseVisualStyleBackColor = False
        '
        'txtPMCustomerCode
        '
        Me.txtPMCustomerCode.Location = New System.Drawing.Point(1098, 456)
        Me.txtPMCustomerCode.Name = "txtPMCustomerCode"
        Me.txtPMCustomerCode.Size = New System.Drawing.Size(58, 20)
        Me.txtPMCustomerCode.TabIndex = 101
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(996, 463)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "Cust. CODE"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1054, 245)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 102
        Me.Label6.Text = "PLAN NAME"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(942, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(381, 495)
        Me.Panel1.TabIndex = 108
        '
        'POLICY_MASTER
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(783, 546)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnAddPlan)
        Me.Controls.Add(Me.btnCalPrm)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.panelFM)
        Me.Controls.Add(Me.DGV_Pol)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtPlanName)
        Me.Controls.Add(Me.ComboStatusCode)
        Me.Controls.Add(Me.Statustypetxt)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnUpdateRiders)
        Me.Controls.Add(Me.btnBCM)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.btn_printlist)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.txtPMCustomerCode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "POLICY_MASTER"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Policy Master"
        Me.TopMost = True
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelFM.ResumeLayout(False)
        Me.panelFM.PerformLayout()
        CType(Me.DGV_Pol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
