Imports gbl = Perfect_Agent_Plus.Module3.q
''' <summary>
''' Takes a female applicant's entry age, sum at risk, plan code, premium paying term and sex from
''' the shared gbl module, lets the user pick a qualification, an age proof and a non-medical class,
''' and decides whether a Non Medical or a Medical route is available. The state between handlers
''' lives in the form's own text and combo boxes. A tab header click writes the claimed category and
''' class, and choosing a proof type writes its classification. Get Decision then runs the rule
''' chain for the claimed class, writes the outcome and a reason, and, for a Medical outcome, fills
''' in the special reports. The Report button copies inputs and results back into gbl.
''' </summary>
Public Class FemaleUnderwritingII

    ''' <summary>
    ''' Seeds the form once per instance. It copies the applicant values from gbl into read-only
    ''' boxes, fills the three pick lists and then sets out the layout in code. No outcome is
    ''' decided here. A decision needs a tab click, a proof type choice and a press of Get Decision,
    ''' in that order of dependency.
    ''' </summary>
    Private Sub FemaleUnderwritingII_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These panels start hidden, and tcMedical_Click shows them for the selected tab.
        Panel2.Hide() : Panel3.Hide() : Panel4.Hide()
        Panel6.Hide()

        ' Load runs after the designer's start position has been applied, so the form appears at
        ' this fixed position.
        Me.Top = 257 : Me.Left = 105
        ' These fields are read-only and filled from gbl. btnFinalise_Click still checks them, since
        ' any of them can arrive blank or non-numeric.
        txtEntryAge.Text = gbl.SelectedFemaleAge
        ' The sum at risk feeds both the decision limits in btnFinalise_Click and the sum ranges
        ' in Reports, and both read it through Val.
        txtSumAtRisk.Text = gbl.SelecgtedFemaleSumAtRisk
        ' The plan code drives every exclusion list and allowed-plan list in btnFinalise_Click.
        ' Most tests read it with Val, but the Others branches also match plans 186 and 149 as
        ' exact text, so there the text itself has to be exactly the digits.
        txtPlanCode.Text = gbl.SelectedPlanCode
        ' The premium paying term is read only by the Others rules for plan 5, where a term over
        ' 10 gives Medical.
        txtPPT.Text = gbl.SelectedPPTerm
        ' The plan name box shows the plan code, the same value held in the hidden txtPlanCode.
        txtPlanName.Text = gbl.SelectedPlanCode
        ' Item order matters here. ComboAgeProofType_SelectedIndexChanged maps the selected index
        ' to an age proof class by position, so a new entry must go into the index range of its
        ' class.
        ComboAgeProofType.Items.Add("Municipal Birth Cerificiate") : ComboAgeProofType.Items.Add("Baptism Cerificiate") : ComboAgeProofType.Items.Add("School/College Certificate") : ComboAgeProofType.Items.Add("Service Record")
        ComboAgeProofType.Items.Add("PassPort") : ComboAgeProofType.Items.Add("Domcile Certificate") : ComboAgeProofType.Items.Add("Defence Personnel Identity Card")
        ComboAgeProofType.Items.Add("Marriage Catholics Marriage Cerificiate") : ComboAgeProofType.Items.Add("PAN Card") : ComboAgeProofType.Items.Add("Driving Licence by RTO")
        ComboAgeProofType.Items.Add("ESIS Card") : ComboAgeProofType.Items.Add("Marriage Certificate in case of Muslims") : ComboAgeProofType.Items.Add("Service Record - age not verified but Yr. of Birth is given")
        ComboAgeProofType.Items.Add("Horoscope") : ComboAgeProofType.Items.Add("Elder's Declaration-form 3261") : ComboAgeProofType.Items.Add("Self Declaration-form 5220- stamped") : ComboAgeProofType.Items.Add("Self Declaration-form 5096- unstamped")
        ComboAgeProofType.Items.Add("Ration Card") : ComboAgeProofType.Items.Add("Voter ID Card")

        ' These nineteen entries line up with the nineteen proof types above in groups of eight,
        ' two, three and six. They are replaced as soon as a proof type is picked.
        ComboAgeProofClassification.Items.Add("Standard") : ComboAgeProofClassification.Items.Add("Standard") : ComboAgeProofClassification.Items.Add("Standard") : ComboAgeProofClassification.Items.Add("Standard")
        ComboAgeProofClassification.Items.Add("Standard") : ComboAgeProofClassification.Items.Add("Standard") : ComboAgeProofClassification.Items.Add("Standard") : ComboAgeProofClassification.Items.Add("Standard")
        ComboAgeProofClassification.Items.Add("Non Standard -I") : ComboAgeProofClassification.Items.Add("Non Standard -I") : ComboAgeProofClassification.Items.Add("Non Standard -II") : ComboAgeProofClassification.Items.Add("Non Standard -II") : ComboAgeProofClassification.Items.Add("Non Standard -II")
        ComboAgeProofClassification.Items.Add("Non Standard -III") : ComboAgeProofClassification.Items.Add("Non Standard -III") : ComboAgeProofClassification.Items.Add("Non Standard -III") : ComboAgeProofClassification.Items.Add("Non Standard -III") : ComboAgeProofClassification.Items.Add("Non Standard -III") : ComboAgeProofClassification.Items.Add("Non Standard -III")


        ' Each qualification item begins with a one-digit rank. btnFinalise_Click takes that first
        ' character with Mid and converts it with CDbl, so every item has to keep a single digit
        ' in front.
        ComboQual.Items.Clear()
        ' Only this item yields rank 1. It is therefore the only choice that fails the <= 1
        ' qualification tests of the General, Special and Major Students chains, and a Matric pass
        ' at rank 2 is enough to pass them.
        ComboQual.Items.Add("1.Non Matric/Literate")
        ComboQual.Items.Add("2.Matric/High School Pass")
        ComboQual.Items.Add("3.12th standard pass")
        ComboQual.Items.Add("4.Graduate")
        ComboQual.Items.Add("5.Post Graduate")
        ComboQual.Items.Add("6.Professionally Qualified viz. Doctor,Engr,etc.")
        ' None of this form's handlers read ComboMF back. It only displays the sex copied in from
        ' gbl.
        ComboMF.Items.Clear()
        ComboMF.Items.Add("Male")
        ComboMF.Items.Add("Female")
        ' ComboMF is disabled below, so the sex shown is always the value passed in.
        ComboMF.Text = gbl.SelectedSex
        ' From here to ResumeLayout, the layout from InitializeComponent is rebuilt. Several
        ' controls move into Panel1, Panel5 and the tab pages, and adding a control to a new
        ' parent removes it from its old one. These lines run after the designer's, so they decide
        ' how the form looks.
        Me.SuspendLayout()
        'txtEntryAge
        Me.txtEntryAge.BackColor = System.Drawing.Color.White
        Me.txtEntryAge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        ' Each location is in pixels relative to the control's parent. For the controls moved into
        ' Panel1, Panel5 or a tab page further down, the point is measured from that container,
        ' not from the form.
        Me.txtEntryAge.Location = New System.Drawing.Point(265, 12)
        Me.txtEntryAge.Name = "txtEntryAge"
        Me.txtEntryAge.ReadOnly = True
        Me.txtEntryAge.Size = New System.Drawing.Size(51, 21)
        Me.txtEntryAge.TabIndex = 25
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(199, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 14)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Entry Age"
        'txtSumAtRisk
        Me.txtSumAtRisk.BackColor = System.Drawing.Color.White
        Me.txtSumAtRisk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSumAtRisk.Location = New System.Drawing.Point(446, 11)
        Me.txtSumAtRisk.Name = "txtSumAtRisk"
        Me.txtSumAtRisk.ReadOnly = True
        Me.txtSumAtRisk.Size = New System.Drawing.Size(116, 21)
        Me.txtSumAtRisk.TabIndex = 23
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(320, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 14)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Sum Assured at Risk"
        'btnFinalise
        Me.btnFinalise.BackColor = System.Drawing.Color.Teal
        Me.btnFinalise.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFinalise.Font = New System.Drawing.Font("White", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalise.ForeColor = System.Drawing.Color.White
        Me.btnFinalise.Location = New System.Drawing.Point(11, 3)
        Me.btnFinalise.Name = "btnFinalise"
        Me.btnFinalise.Size = New System.Drawing.Size(96, 32)
        Me.btnFinalise.TabIndex = 28
        Me.btnFinalise.Text = "Get Decision"
        Me.btnFinalise.UseVisualStyleBackColor = False
        'ComboAgeProofType
        Me.ComboAgeProofType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAgeProofType.FormattingEnabled = True
        Me.ComboAgeProofType.Location = New System.Drawing.Point(67, 41)
        Me.ComboAgeProofType.Name = "ComboAgeProofType"
        Me.ComboAgeProofType.Size = New System.Drawing.Size(495, 21)
        Me.ComboAgeProofType.TabIndex = 29
        'ComboAgeProofClassification
        Me.ComboAgeProofClassification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.ComboAgeProofClassification.FormattingEnabled = True
        Me.ComboAgeProofClassification.Location = New System.Drawing.Point(723, 41)
        Me.ComboAgeProofClassification.Name = "ComboAgeProofClassification"
        Me.ComboAgeProofClassification.Size = New System.Drawing.Size(188, 21)
        Me.ComboAgeProofClassification.TabIndex = 30
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(2, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 14)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Age Proof"
        'ComboQual
        Me.ComboQual.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboQual.FormattingEnabled = True
        Me.ComboQual.Location = New System.Drawing.Point(739, 11)
        Me.ComboQual.Name = "ComboQual"
        Me.ComboQual.Size = New System.Drawing.Size(173, 21)
        Me.ComboQual.TabIndex = 32
        'txtMedNonMed
        Me.txtMedNonMed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedNonMed.Location = New System.Drawing.Point(140, 70)
        Me.txtMedNonMed.Name = "txtMedNonMed"
        Me.txtMedNonMed.Size = New System.Drawing.Size(175, 21)
        Me.txtMedNonMed.TabIndex = 33
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 14)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Claimed Underwriting"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 14)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Plan Name"
        'txtPlanCode
        Me.txtPlanCode.Location = New System.Drawing.Point(261, 6)
        Me.txtPlanCode.Name = "txtPlanCode"
        Me.txtPlanCode.Size = New System.Drawing.Size(15, 21)
        Me.txtPlanCode.TabIndex = 36
        Me.txtPlanCode.Visible = False
        'txtClass
        Me.txtClass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClass.Location = New System.Drawing.Point(408, 74)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(154, 21)
        Me.txtClass.TabIndex = 39
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(325, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 14)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Claimed Class"
        'RichTextBox1
        Me.RichTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Maroon
        Me.RichTextBox1.Location = New System.Drawing.Point(4, 5)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(585, 202)
        Me.RichTextBox1.TabIndex = 0
        'RichTextBox2
        Me.RichTextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox2.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox2.ForeColor = System.Drawing.Color.Maroon
        Me.RichTextBox2.Location = New System.Drawing.Point(4, 3)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(585, 202)
        Me.RichTextBox2.TabIndex = 0
        'RichTextBox3
        Me.RichTextBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox3.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox3.ForeColor = System.Drawing.Color.Maroon
        Me.RichTextBox3.Location = New System.Drawing.Point(5, 5)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(585, 202)
        Me.RichTextBox3.TabIndex = 0
        ' ChrW(13) followed by ChrW(10) is a carriage-return line-feed pair, so the student tab
        ' shows a heading, a blank line and then the 18–25 band. That is the same band the Major
        ' Students chain enforces with its > 17 and < 26 test.
        Me.RichTextBox3.Text = "NON MEDICAL GENERAL - STUDENTS " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Students within age group of 18-25" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  "
        'RichTextBox4
        Me.RichTextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox4.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox4.ForeColor = System.Drawing.Color.Maroon
        Me.RichTextBox4.Location = New System.Drawing.Point(4, 5)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.Size = New System.Drawing.Size(585, 202)
        Me.RichTextBox4.TabIndex = 0
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Special Reports"
        'TxtQReports
        Me.TxtQReports.ForeColor = System.Drawing.Color.Black
        Me.TxtQReports.Location = New System.Drawing.Point(2, 22)
        Me.TxtQReports.Multiline = True
        Me.TxtQReports.Name = "TxtQReports"
        Me.TxtQReports.Size = New System.Drawing.Size(297, 90)
        Me.TxtQReports.TabIndex = 1
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(618, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 14)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "Available Class"
        'txtClassAvailable
        Me.txtClassAvailable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClassAvailable.ForeColor = System.Drawing.Color.Black
        Me.txtClassAvailable.Location = New System.Drawing.Point(723, 70)
        Me.txtClassAvailable.Name = "txtClassAvailable"
        Me.txtClassAvailable.Size = New System.Drawing.Size(186, 21)
        Me.txtClassAvailable.TabIndex = 48
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(4, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(157, 14)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Available Underwriting Cat. "
        'txtMedNonMedAvailable
        Me.txtMedNonMedAvailable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedNonMedAvailable.ForeColor = System.Drawing.Color.Black
        Me.txtMedNonMedAvailable.Location = New System.Drawing.Point(161, 59)
        Me.txtMedNonMedAvailable.Name = "txtMedNonMedAvailable"
        Me.txtMedNonMedAvailable.Size = New System.Drawing.Size(130, 21)
        Me.txtMedNonMedAvailable.TabIndex = 46
        'ComboMF
        Me.ComboMF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.ComboMF.Enabled = False
        Me.ComboMF.FormattingEnabled = True
        Me.ComboMF.Location = New System.Drawing.Point(594, 11)
        Me.ComboMF.Name = "ComboMF"
        Me.ComboMF.Size = New System.Drawing.Size(61, 21)
        Me.ComboMF.TabIndex = 50
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(565, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 14)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Sex"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(659, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 14)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Qualification"
        'tcMedical
        Me.tcMedical.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tcMedical.Controls.Add(Me.tpMedicalSpecial)
        Me.tcMedical.Controls.Add(Me.tpGenMedical)
        Me.tcMedical.Controls.Add(Me.tpGenStudent)
        Me.tcMedical.Controls.Add(Me.tpGenOther)
        Me.tcMedical.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcMedical.Location = New System.Drawing.Point(3, 101)
        Me.tcMedical.Name = "tcMedical"
        ' Index 0 is selected when the form opens, but its class is not written into txtClass
        ' until its header is actually clicked.
        Me.tcMedical.SelectedIndex = 0
        Me.tcMedical.Size = New System.Drawing.Size(600, 233)
        Me.tcMedical.TabIndex = 55
        'tpMedicalSpecial
        Me.tpMedicalSpecial.Controls.Add(Me.RichTextBox1)
        Me.tpMedicalSpecial.Location = New System.Drawing.Point(4, 26)
        Me.tpMedicalSpecial.Name = "tpMedicalSpecial"
        Me.tpMedicalSpecial.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMedicalSpecial.Size = New System.Drawing.Size(592, 203)
        Me.tpMedicalSpecial.TabIndex = 0
        Me.tpMedicalSpecial.Text = "Non Medical Special"
        Me.tpMedicalSpecial.UseVisualStyleBackColor = True
        'tpGenMedical
        Me.tpGenMedical.Controls.Add(Me.RichTextBox2)
        Me.tpGenMedical.Location = New System.Drawing.Point(4, 26)
        Me.tpGenMedical.Name = "tpGenMedical"
        Me.tpGenMedical.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGenMedical.Size = New System.Drawing.Size(592, 203)
        Me.tpGenMedical.TabIndex = 1
        Me.tpGenMedical.Text = "Non Medical General"
        Me.tpGenMedical.UseVisualStyleBackColor = True
        'tpGenStudent
        Me.tpGenStudent.Controls.Add(Me.RichTextBox3)
        Me.tpGenStudent.Location = New System.Drawing.Point(4, 26)
        Me.tpGenStudent.Name = "tpGenStudent"
        Me.tpGenStudent.Size = New System.Drawing.Size(592, 203)
        Me.tpGenStudent.TabIndex = 2
        Me.tpGenStudent.Text = "Non Medical General Student"
        Me.tpGenStudent.UseVisualStyleBackColor = True
        'tpGenOther
        Me.tpGenOther.Controls.Add(Me.RichTextBox4)
        Me.tpGenOther.Location = New System.Drawing.Point(4, 26)
        Me.tpGenOther.Name = "tpGenOther"
        Me.tpGenOther.Size = New System.Drawing.Size(592, 203)
        Me.tpGenOther.TabIndex = 3
        Me.tpGenOther.Text = "Non Medical General Other"
        Me.tpGenOther.UseVisualStyleBackColor = True
        'RichTextBox5
        Me.RichTextBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichTextBox5.Location = New System.Drawing.Point(3, 22)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.Size = New System.Drawing.Size(281, 41)
        Me.RichTextBox5.TabIndex = 0
        Me.RichTextBox5.Text = ""
        'Panel5
        Me.Panel5.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel5.Controls.Add(Me.TxtQReports)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.RichTextBox5)
        Me.Panel5.Location = New System.Drawing.Point(8, 84)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(290, 122)
        Me.Panel5.TabIndex = 45
        'btnReport
        Me.btnReport.BackColor = System.Drawing.Color.Teal
        Me.btnReport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReport.ForeColor = System.Drawing.Color.White
        Me.btnReport.Location = New System.Drawing.Point(160, 3)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(96, 32)
        Me.btnReport.TabIndex = 56
        Me.btnReport.Text = "Report"
        Me.btnReport.UseVisualStyleBackColor = False
        'txtPlanName
        Me.txtPlanName.BackColor = System.Drawing.Color.White
        Me.txtPlanName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlanName.Location = New System.Drawing.Point(67, 11)
        Me.txtPlanName.Name = "txtPlanName"
        Me.txtPlanName.ReadOnly = True
        Me.txtPlanName.Size = New System.Drawing.Size(126, 21)
        Me.txtPlanName.TabIndex = 57
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.IndianRed
        ' Panel1 gathers both buttons, the hidden plan code and term boxes, the reason label, the
        ' available category box and the reports panel, so these move together when Panel1's
        ' location changes.
        Me.Panel1.Controls.Add(Me.txtPPT)
        Me.Panel1.Controls.Add(Me.labelreason)
        Me.Panel1.Controls.Add(Me.btnFinalise)
        Me.Panel1.Controls.Add(Me.btnReport)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.txtMedNonMedAvailable)
        Me.Panel1.Controls.Add(Me.txtPlanCode)
        Me.Panel1.Location = New System.Drawing.Point(602, 123)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(307, 257)
        Me.Panel1.TabIndex = 58
        'txtPPT
        Me.txtPPT.Location = New System.Drawing.Point(283, 6)
        Me.txtPPT.Name = "txtPPT"
        Me.txtPPT.Size = New System.Drawing.Size(15, 21)
        Me.txtPPT.TabIndex = 57
        Me.txtPPT.Visible = False
        'labelreason
        Me.labelreason.AutoSize = True
        Me.labelreason.Font = New System.Drawing.Font("white", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelreason.Location = New System.Drawing.Point(10, 41)
        Me.labelreason.Name = "labelreason"
        Me.labelreason.Size = New System.Drawing.Size(74, 14)
        Me.labelreason.TabIndex = 59
        Me.labelreason.Text = "LabelReason"
        ' The reason label starts hidden. btnFinalise_Click hides it again at the start of every
        ' click and shows it only when the click reaches the final result check.
        Me.labelreason.Visible = False
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("White", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(618, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 14)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Age Proof Type"
        'FemaleUnderwritingII
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.CadetBlue
        Me.ClientSize = New System.Drawing.Size(912, 384)
        Me.Controls.Add(Me.Label7)
        ' Only the top-level controls are added to the form itself. The ones placed into Panel1,
        ' Panel5 and the tab pages above appear here only through their containers.
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtPlanName)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ComboMF)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtClassAvailable)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtClass)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tcMedical)
        Me.Controls.Add(Me.ComboQual)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboAgeProofClassification)
        Me.Controls.Add(Me.ComboAgeProofType)
        Me.Controls.Add(Me.txtEntryAge)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSumAtRisk)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("White", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.Name = "FemaleUnderwritingII"
        Me.Text = "Medical Requirement"
        Me.tpMedicalSpecial.ResumeLayout(False)
        Me.tpGenMedical.ResumeLayout(False)
        Me.tpGenStudent.ResumeLayout(False)
        Me.tpGenOther.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        ' The SuspendLayout at the start of this block is matched here, so all the moves, resizes
        ' and parent changes made in between are applied in one layout pass.
        Me.PerformLayout()
      
    End Sub
    ''' <summary>
    ''' Get Decision. It checks the inputs, picks a rule chain from the claimed class in txtClass,
    ''' and writes the available category, the available class and a reason. Nothing is written to
    ''' gbl here; btnReport_Click does that. Any exit before the rule chains shows a message and
    ''' leaves the previous outputs on screen, because they are cleared only once the class check
    ''' has passed.
    ''' </summary>
    Private Sub btnFinalise_Click(sender As Object, e As EventArgs) Handles btnFinalise.Click
        ' Hiding the label first means a click that stops at a validation message never shows the
        ' previous reason next to the new prompt.
        labelreason.Visible = False
        ' Each check rejects blank and non-numeric text alike, although the message names only the
        ' blank case.
        If txtPlanCode.Text = "" Or IsNumeric(txtPlanCode.Text) = False Then
            MsgBox("Plan Code Blank", MsgBoxStyle.Information, gbl.strCompany)
            txtPlanCode.Focus()
            Exit Sub
        End If
        ' IsNumeric accepts a decimal age such as 35.5. Val later reads it as 35.5, and because
        ' that is under 36, the band tests place it in the 18–35 band.
        If txtEntryAge.Text = "" Or IsNumeric(txtEntryAge.Text) = False Then
            MsgBox("Entry Age Blank", MsgBoxStyle.Information, gbl.strCompany)
            txtEntryAge.Focus()
            Exit Sub
        End If
        ' Val reads leading digits, a sign and a period, and stops at the first other character. A
        ' grouping comma ends the number, so a sum written as 1,200,000 would be compared as 1.
        If txtSumAtRisk.Text = "" Or IsNumeric(txtSumAtRisk.Text) = False Then
            MsgBox("Sum at Risk Blank", MsgBoxStyle.Information, gbl.strCompany)
            txtSumAtRisk.Focus()
            Exit Sub
        End If

        ' ComboQual is a drop-down list, so non-empty text is always one of the six ranked items.
        ' The code below relies on its first character being a digit.
        If ComboQual.Text = "" Then
            MsgBox("Pl. select qualification", MsgBoxStyle.Information, gbl.strCompany)
            ComboQual.Focus()
            Exit Sub
        End If
        ' This field is filled by a tab click or by typing. Focus moves to the text on the Special
        ' tab to point the user there.
        If txtMedNonMed.Text = "" Then
            MsgBox("Pl. select the Non Medical Category", MsgBoxStyle.Information, gbl.strCompany)
            RichTextBox1.Focus()
            Exit Sub
        End If
        ' The proof type list is a drop-down list, so its text is empty only until the first
        ' selection. The classification that the selection writes is checked separately, further
        ' down.
        If ComboAgeProofType.Text = "" Then
            MsgBox("Please age proof", MsgBoxStyle.Information, gbl.strCompany)
            ComboAgeProofType.Focus()
            Exit Sub
        End If
        ' txtClass and txtMedNonMed are filled by tcMedical_Click. Until a tab header is clicked
        ' they stay empty and the click ends with a prompt.
        If txtClass.Text <> "" Then
            ' Black marks a decision result. tcMedical_Click sets the label back to White when a
            ' tab header is clicked.
            labelreason.ForeColor = Color.Black
            ' Clearing the outputs here means a branch that writes nothing leaves them empty
            ' instead of showing the previous click's result. The empty test near the end of this
            ' method depends on that.
            labelreason.Text = "" : txtClassAvailable.Text = "" : txtMedNonMedAvailable.Text = ""

            ''""""""""""""""""""""""General category(s) for NM""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""
            If txtClass.Text = "General" Then
                'FIRST MED PLAN's 

                If Val(txtPlanCode.Text) = 190 Or Val(txtPlanCode.Text) = 43 Or Val(txtPlanCode.Text) = 58 Or Val(txtPlanCode.Text) = 52 Or Val(txtPlanCode.Text) = 162 Or Val(txtPlanCode.Text) = 164 Or Val(txtPlanCode.Text) = 167 Or Val(txtPlanCode.Text) = 177 Then
                    ' The checks run in a fixed order and the first match sets the reason:
                    ' excluded plan, critical rider, non-standard age proof, then age band,
                    ' qualification and sum. Reordering them changes which reason is shown when
                    ' several apply.
                    txtMedNonMedAvailable.Text = "Medical"
                    labelreason.Text = "Plan not allowed."
                    txtClassAvailable.Text = "Medical"
                ElseIf gbl.SelectedCISA > 0.0 Then
                    ' Any positive SelectedCISA from gbl gives Medical here before age,
                    ' qualification or sum are looked at. Zero or a negative amount lets the chain
                    ' go on.
                    txtMedNonMedAvailable.Text = "Medical"
                    labelreason.Text = "Critical Rider Taken"
                    txtClassAvailable.Text = "Medical"
                ElseIf ComboAgeProofClassification.Text <> "Standard" Then
                    ' Only the exact text "Standard" passes. The classes written for proof indexes
                    ' 8 and above all differ, so in this chain any of those proof types gives
                    ' Medical.
                    txtMedNonMedAvailable.Text = "Medical"
                    labelreason.Text = "Age Proof Non Standard."
                    txtClassAvailable.Text = "Medical"
                ElseIf (Val(txtEntryAge.Text) > 17 And Val(txtEntryAge.Text) < 36) Then
                    'line 3
                    If CDbl(Mid(ComboQual.Text, 1, 1)) <= 1 Then
                        ' The first character of the qualification is its rank, and only rank 1
                        ' lands here. Every other rank moves on to the sum test.
                        txtMedNonMedAvailable.Text = "Medical"
                        txtClassAvailable.Text = "Medical"
                        labelreason.Text = "Education Qualification to be higher."
                    ElseIf Val(txtSumAtRisk.Text) > 1200000 Then
                        ' Worked example for ages 18–35: a sum of 1,200,000 is not over the limit
                        ' and stays Non Medical, while 1,200,001 gives Medical with this reason.
                        txtMedNonMedAvailable.Text = "Medical"
                        txtClassAvailable.Text = "Medical"
                        labelreason.Text = "Sum at risk > 12,00,000"
                    Else
                        ' A Non Medical result offers the claimed class, while a Medical result
                        ' writes Medical into both output fields.
                        txtMedNonMedAvailable.Text = "Non Medical"
                        txtClassAvailable.Text = "General"
                    End If
                ElseIf (Val(txtEntryAge.Text) > 35 And Val(txtEntryAge.Text) < 46) Then
                    'line4
                    If CDbl(Mid(ComboQual.Text, 1, 1)) <= 1 Then
                        txtMedNonMedAvailable.Text = "Medical"
                        txtClassAvailable.Text = "Medical"
                        labelreason.Text = "Education Qualification to be higher."
                    ElseIf Val(txtSumAtRisk.Text) > 800000 Then
                        ' Worked example: age 40, rank 3 and sum 900,000 give Medical here. At
                        ' 800,000 the same case would be Non Medical with class General.
                        txtMedNonMedAvailable.Text = "Medical"
                        txtClassAvailable.Text = "Medical"
                        labelreason.Text = "Sum at risk > 8,00,000"
                    Else
                        txtMedNonMedAvailable.Text = "Non Medical"
                        txtClassAvailable.Text = "General"
                    End If
                ElseIf (Val(txtEntryAge.Text) > 45 And Val(txtEntryAge.Text) < 51) = False Then
                    ' The two bands above already took ages 18 to 45. This branch therefore takes
                    ' every age below 18 or above 50, and both ends get this one reason text.
                    txtMedNonMedAvailable.Text = "Medical"
                    txtClassAvailable.Text = "Medical"
                    labelreason.Text = "Age more than 50"
                ElseIf CDbl(Mid(ComboQual.Text, 1, 1)) <= 1 Then
                    'line 1
                    txtMedNonMedAvailable.Text = "Medical"
                    ' Ages 46–50 reach this point. Here the qualification test is its own ElseIf
                    ' rather than a nested If, but it applies the same rank 1 rule.
                    txtClassAvailable.Text = "Medical"
                    labelreason.Text = "Education Qualification to be higher."
                ElseIf Val(txtSumAtRisk.Text) > 400000 Then
                    ' The 46–50 limit of 400,000 is the same one the Special chain uses for that
                    ' band.
                    txtMedNonMedAvailable.Text = "Medical"
                    txtClassAvailable.Text = "Medical"
                    labelreason.Text = "Sum at risk > 4,00,000"
                Else
                    txtMedNonMedAvailable.Text = "Non Medical"
                    txtClassAvailable.Text = "General"
                End If
            End If
            ''""""""""""""""""""""""Special category(s) for NM""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""
            If txtClass.Text = "Special" Then
                ' This is the General plan list without 162, so plan 162 is allowed for Special.
                If Val(txtPlanCode.Text) = 190 Or Val(txtPlanCode.Text) = 43 Or Val(txtPlanCode.Text) = 58 Or Val(txtPlanCode.Text) = 52 Or Val(txtPlanCode.Text) = 164 Or Val(txtPlanCode.Text) = 167 Or Val(txtPlanCode.Text) = 177 Then
                    txtMedNonMedAvailable.Text = "Medical"
                    labelreason.Text = "Plan not allowed."
                    txtClassAvailable.Text = "Medical"
                ElseIf gbl.SelectedCISA > 0.0 Then
                    ' From here on, the Special chain follows the General one step for step. Only
                    ' the sum limits (1,500,000, 1,000,000 and 400,000) and some reason texts
                    ' differ.
                    txtMedNonMedAvailable.Text = "Medical"
                    labelreason.Text = "Critical Rider Taken"
                    txtClassAvailable.Text = "Medical"
                ElseIf ComboAgeProofClassification.Text <> "Standard" Then
                    txtMedNonMedAvailable.Text = "Medical"
                    labelreason.Text = "Age Proof Non Standard."
                    txtClassAvailable.Text = "Medical"
                ElseIf (Val(txtEntryAge.Text) > 17 And Val(txtEntryAge.Text) < 36) Then
                    'line 3
                    If CDbl(Mid(ComboQual.Text, 1, 1)) <= 1 Then
                        txtMedNonMedAvailable.Text = "Medical"
                        txtClassAvailable.Text = "Medical"
                        labelreason.Text = "Education ( not SSC)"
                    ElseIf Val(txtSumAtRisk.Text) > 1500000 Then
                        ' Worked example: age 25, a graduate, standard proof and sum 1,400,000
                        ' give Medical under General but Non Medical with class Special here,
                        ' since 1,400,000 is not over 1,500,000.
                        txtMedNonMedAvailable.Text = "Medical"
                        txtClassAvailable.Text = "Medical"
                        labelreason.Text = "Sum at risk > 15,00,000"
                    Else
                        txtMedNonMedAvailable.Text = "Non Medical"
                        txtClassAvailable.Text = "Special"
                    End If
                ElseIf (Val(txtEntryAge.Text) > 35 And Val(txtEntryAge.Text) < 46) Then
                    ' line 4 
                    If CDbl(Mid(ComboQual.Text, 1, 1)) <= 1 Then
                        txtMedNonMedAvailable.Text = "Medical"
                        txtClassAvailable.Text = "Medical"
                        labelreason.Text = "Education ( not SSC)"
                    ElseIf Val(txtSumAtRisk.Text) > 1000000 Then
                        ' For ages 36–45, 1,000,000 is the highest sum that stays Non Medical in
                        ' the Special chain.
                        txtMedNonMedAvailable.Text = "Medical"
                        txtClassAvailable.Text = "Medical"
                        labelreason.Text = "Sum at risk > 10,00,000"
                    Else
                        txtMedNonMedAvailable.Text = "Non Medical"
                        txtClassAvailable.Text = "Special"
                    End If
                ElseIf (Val(txtEntryAge.Text) > 45 And Val(txtEntryAge.Text) < 51) = False Then
                    ' As in the General chain, every age below 18 or above 50 lands here, because
                    ' the two bands above took 18–45.
                    txtMedNonMedAvailable.Text = "Medical"
                    txtClassAvailable.Text = "Medical"
                    labelreason.Text = "Age More than 50."
                ElseIf CDbl(Mid(ComboQual.Text, 1, 1)) <= 1 Then
                    'line 1
                    txtMedNonMedAvailable.Text = "Medical"
                    txtClassAvailable.Text = "Medical"
                    labelreason.Text = "Education ( not SSC)"
                ElseIf Val(txtSumAtRisk.Text) > 400000 Then
                    txtMedNonMedAvailable.Text = "Medical"
                    txtClassAvailable.Text = "Medical"
                    labelreason.Text = "Sum at risk > 4,00,000"
                Else
                    txtMedNonMedAvailable.Text = "Non Medical"
                    txtClassAvailable.Text = "Special"
                End If
            End If
            ''""""""""""""""""""""Major Students category(s) for NM""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""
            If txtClass.Text = "Major Students" Then
                ' Major Students also excludes plans 88 and 133 and, further down, any term rider.
                If Val(txtPlanCode.Text) = 190 Or Val(txtPlanCode.Text) = 43 Or Val(txtPlanCode.Text) = 58 Or Val(txtPlanCode.Text) = 52 Or Val(txtPlanCode.Text) = 164 Or Val(txtPlanCode.Text) = 177 Or Val(txtPlanCode.Text) = 190 Or Val(txtPlanCode.Text) = 88 Or Val(txtPlanCode.Text) = 133 Or Val(txtPlanCode.Text) = 167 Then
                    txtMedNonMedAvailable.Text = "Medical"
                    labelreason.Text = "Plan not allowed."
                    txtClassAvailable.Text = "Medical"
                ElseIf gbl.SelectedCISA > 0.0 Then
                    txtMedNonMedAvailable.Text = "Medical"
                    labelreason.Text = "Critical Rider Taken"
                    txtClassAvailable.Text = "Medical"
                ElseIf gbl.SelectedTermRiderSA > 0.0 Then
                    ' SelectedTermRiderSA is tested only in the Major Students and Others chains.
                    ' In General and Special, a term rider does not affect the outcome.
                    txtMedNonMedAvailable.Text = "Medical"
                    labelreason.Text = "Term Rider Taken."
                    txtClassAvailable.Text = "Medical"
                ElseIf ComboAgeProofClassification.Text <> "Standard" Then
                    txtMedNonMedAvailable.Text = "Medical"
                    labelreason.Text = "Age Proof Non Standard."
                    txtClassAvailable.Text = "Medical"
                ElseIf (Val(txtEntryAge.Text) > 17 And Val(txtEntryAge.Text) < 26) = False Then
                    ' Worked example: an entry age of 26 fails the strict < 26 test and gets
                    ' Medical here, even when every other input would pass.
                    txtMedNonMedAvailable.Text = "Medical"
                    txtClassAvailable.Text = "Medical"
                    labelreason.Text = "Age not betweeen 18-25"
                ElseIf CDbl(Mid(ComboQual.Text, 1, 1)) <= 1 Then
                    txtMedNonMedAvailable.Text = "Medical"
                    txtClassAvailable.Text = "Medical"
                    labelreason.Text = "Education Qualification to be higher."
                ElseIf Val(txtSumAtRisk.Text) > 800000 Then
                    ' There is only one age band, so 800,000 is the single limit for 18–25. A sum
                    ' of 800,000 stays Non Medical, and 800,001 gives Medical.
                    txtMedNonMedAvailable.Text = "Medical"
                    txtClassAvailable.Text = "Medical"
                    labelreason.Text = "Sum at risk More than 8,00,000."
                Else
                    txtMedNonMedAvailable.Text = "Non Medical"
                    txtClassAvailable.Text = "Major Students"
                End If
            End If

            ' The General, Special and Major Students branches have already run by this point. An
            ' empty classification only skips Others, the reason label and the reports. The output
            ' fields keep whatever those earlier branches wrote.
            If ComboAgeProofClassification.Text <> "" Then
                '**********************OTHERS 
                If txtClass.Text = "Others" Then

                    ''*********standard for alll*******""
                    If ComboAgeProofClassification.Text = "Standard" Then
                        ' Plan 5 is tested before the exclusion and rider checks. With a PPT of 10
                        ' or less, nothing is written here, so the outputs stay as cleared above.
                        ' The closing check then shows "Pl. Make appropriate choices".
                        If Val(txtPlanCode.Text) = 5 Then
                            If Val(txtPPT.Text) > 10 Then
                                txtMedNonMedAvailable.Text = "Medical"
                                labelreason.Text = "PPT more than 10 years."
                                txtClassAvailable.Text = "Medical"

                            End If
                        ElseIf Val(txtPlanCode.Text) = 8 Or Val(txtPlanCode.Text) = 43 Or Val(txtPlanCode.Text) = 58 Or Val(txtPlanCode.Text) = 52 Or Val(txtPlanCode.Text) = 164 Or Val(txtPlanCode.Text) = 177 Or Val(txtPlanCode.Text) = 190 Then
                            ' Plan 8 is excluded here, yet the Non standard -I allowed list below
                            ' includes it. Plan 5 gets its own term test just above rather than a
                            ' fixed exclusion.
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Plan not allowed."
                            txtClassAvailable.Text = "Medical"

                        ElseIf gbl.SelectedCISA > 0.0 Then
                            ' The rider tests come after the plan tests, so an excluded plan that
                            ' also carries a rider shows the Plan not allowed reason.
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Critical Rider Taken"
                            txtClassAvailable.Text = "Medical"

                        ElseIf gbl.SelectedTermRiderSA > 0.0 Then
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Term Rider Taken."
                            txtClassAvailable.Text = "Medical"

                        ElseIf Val(txtPlanCode.Text) = 5 Or Val(txtPlanCode.Text) = 8 Or Val(txtPlanCode.Text) = 48 Or Val(txtPlanCode.Text) = 14 Or Val(txtPlanCode.Text) = 75 Or Val(txtPlanCode.Text) = 90 Or Val(txtPlanCode.Text) = 91 Or Val(txtPlanCode.Text) = 93 Or Val(txtPlanCode.Text) = 103 Or Val(txtPlanCode.Text) = 106 Or Val(txtPlanCode.Text) = 107 Or Val(txtPlanCode.Text) = 108 Or Val(txtPlanCode.Text) = 136 Or Val(txtPlanCode.Text) = 149 Or Val(txtPlanCode.Text) = 165 Or Val(txtPlanCode.Text) = 168 Or Val(txtPlanCode.Text) = 178 Or Val(txtPlanCode.Text) = 179 Or Val(txtPlanCode.Text) = 181 Or Val(txtPlanCode.Text) = 186 Then
                            ' A plan code in none of the lists above leaves every output empty and
                            ' ends in the same prompt. For Others with standard proof, the strict
                            ' limits are 400,000 for ages 18–35, 200,000 for 36–45, and 100,000
                            ' for 46–50.
                            If (Val(txtEntryAge.Text) > 17 And Val(txtEntryAge.Text) < 36) Then
                                If CDbl(Mid(ComboQual.Text, 1, 1)) < 0 Then
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"
                                    labelreason.Text = "Education Qualification to be higher."
                                ElseIf Val(txtSumAtRisk.Text) > 400000 Then
                                    ' Worked example: age 30, plan 14, no riders and sum 450,000
                                    ' give Medical with this reason. A sum of 400,000 gives Non
                                    ' Medical General with class Others.
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"
                                    labelreason.Text = "Sum at Risk More than 4,00,000"
                                Else
                                    ' Others writes "Non Medical General" where the other chains
                                    ' write "Non Medical". The final check then sees a result that
                                    ' is not empty and not "Medical", so Reports is not called.
                                    txtMedNonMedAvailable.Text = "Non Medical General"
                                    txtClassAvailable.Text = "Others"

                                End If

                            ElseIf (Val(txtEntryAge.Text) > 35 And Val(txtEntryAge.Text) < 46) Then
                                If CDbl(Mid(ComboQual.Text, 1, 1)) < 0 Then
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"


                                ElseIf Val(txtSumAtRisk.Text) > 200000 Then
                                    ' In the 36–45 band neither Medical branch sets labelreason.
                                    ' After the clear at the top of the click, the label is shown
                                    ' blank for these outcomes.
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"


                                Else
                                    txtMedNonMedAvailable.Text = "Non Medical General"
                                    txtClassAvailable.Text = "Others"
                                End If

                            ElseIf (Val(txtEntryAge.Text) > 45 And Val(txtEntryAge.Text) < 51) = False Then
                                ' Ages outside 18–50 end here.
                                txtMedNonMedAvailable.Text = "Medical"
                                txtClassAvailable.Text = "Medical"
                                labelreason.Text = "Entry Age more than 50."

                            ElseIf CDbl(Mid(ComboQual.Text, 1, 1)) < 0 Then
                                txtMedNonMedAvailable.Text = "Medical"
                                txtClassAvailable.Text = "Medical"
                            ElseIf Val(txtSumAtRisk.Text) > 100000 Then
                                ' In the 46–50 band the limit is 100,000, and, as in 36–45, no
                                ' reason text is written for a Medical result.
                                txtMedNonMedAvailable.Text = "Medical"
                                txtClassAvailable.Text = "Medical"
                            Else
                                txtMedNonMedAvailable.Text = "Non Medical General"
                                txtClassAvailable.Text = "Others"
                            End If
                        End If

                    End If
                End If
                '**********others                        '*****nonst 1"
                If txtClass.Text = "Others" Then
                    ' This is a separate If, not an ElseIf of the Standard block, so each Others
                    ' block tests the classification on its own. The three tested strings are
                    ' distinct, so at most one of the blocks writes a result.
                    If ComboAgeProofClassification.Text = "Non standard -I" Then
                        ' For Non standard -I, a policy term over 25 sends every plan to Medical
                        ' before any plan-specific rule is looked at.
                        If gbl.SelectedPolTerm > 25 Then
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Pol term More than 25"
                            txtClassAvailable.Text = "Medical"

                        ElseIf txtPlanCode.Text = "186" Then
                            ' Plan 186 is matched as exact text. At age 45 or under this branch
                            ' writes nothing, so the outputs stay empty and the click ends with
                            ' the appropriate-choices prompt.
                            If Val(txtEntryAge.Text) > 45 Then
                                txtMedNonMedAvailable.Text = "Medical"
                                txtClassAvailable.Text = "Medical"
                                labelreason.Text = "Entry age more than 45 in plan 186."
                            End If

                        ElseIf Val(txtPlanCode.Text) = 5 Then
                            ' Plan 5 behaves as in the Standard block: a premium paying term over
                            ' 10 gives Medical, and anything else writes nothing, so the prompt
                            ' follows.
                            If Val(txtPPT.Text) > 10 Then
                                txtMedNonMedAvailable.Text = "Medical"
                                txtClassAvailable.Text = "Medical"
                                labelreason.Text = "Premium Payment Term more than 10."
                            End If

                        ElseIf Val(txtPlanCode.Text) = 190 Or Val(txtPlanCode.Text) = 43 Or Val(txtPlanCode.Text) = 58 Or Val(txtPlanCode.Text) = 52 Or Val(txtPlanCode.Text) = 164 Or Val(txtPlanCode.Text) = 177 Or Val(txtPlanCode.Text) = 133 Or Val(txtPlanCode.Text) = 88 Then
                            ' Compared with the Standard block, this exclusion list adds 133 and
                            ' 88 and leaves out 8.
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Plan not allowed."
                            txtClassAvailable.Text = "Medical"

                        ElseIf gbl.SelectedCISA > 0.0 Then
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Critical Rider Taken"
                            txtClassAvailable.Text = "Medical"

                        ElseIf gbl.SelectedTermRiderSA > 0.0 Then
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Term Rider not allowed."
                            txtClassAvailable.Text = "Medical"

                        ElseIf Val(txtPlanCode.Text) = 8 Or Val(txtPlanCode.Text) = 48 Or Val(txtPlanCode.Text) = 14 Or Val(txtPlanCode.Text) = 75 Or Val(txtPlanCode.Text) = 90 Or Val(txtPlanCode.Text) = 91 Or Val(txtPlanCode.Text) = 93 Or Val(txtPlanCode.Text) = 103 Or Val(txtPlanCode.Text) = 106 Or Val(txtPlanCode.Text) = 107 Or Val(txtPlanCode.Text) = 108 Or Val(txtPlanCode.Text) = 136 Or Val(txtPlanCode.Text) = 149 Or Val(txtPlanCode.Text) = 165 Or Val(txtPlanCode.Text) = 168 Or Val(txtPlanCode.Text) = 178 Or Val(txtPlanCode.Text) = 179 Or Val(txtPlanCode.Text) = 181 Or Val(txtPlanCode.Text) = 186 Then
                            ' The Non standard -I limits, all strict, are 300,000 for ages 18–35,
                            ' 200,000 for 36–45, and 50,000 for 46–50.
                            If (Val(txtEntryAge.Text) > 17 And Val(txtEntryAge.Text) < 36) Then
                                If CDbl(Mid(ComboQual.Text, 1, 1)) < 0 Then
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"
                                    labelreason.Text = "Education Qualification to be higher."

                                ElseIf Val(txtSumAtRisk.Text) > 300000 Then
                                    ' Worked example: age 28, plan 91, no riders and sum 350,000
                                    ' give Medical here. With standard proof the same case would
                                    ' be Non Medical General, since that limit is 400,000.
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"
                                    labelreason.Text = "sum at risk more than 3,00,000"

                                Else
                                    txtMedNonMedAvailable.Text = "Non Medical General"
                                    txtClassAvailable.Text = "Others"
                                End If
                            ElseIf (Val(txtEntryAge.Text) > 35 And Val(txtEntryAge.Text) < 46) Then
                                If CDbl(Mid(ComboQual.Text, 1, 1)) < 0 Then
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"
                                    labelreason.Text = "Education Qualification to be higher."

                                ElseIf Val(txtSumAtRisk.Text) > 200000 Then
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"
                                    labelreason.Text = "sum at risk more than 2,00,000"
                                Else
                                    txtMedNonMedAvailable.Text = "Non Medical General"
                                    txtClassAvailable.Text = "Others"
                                End If

                            ElseIf (Val(txtEntryAge.Text) > 45 And Val(txtEntryAge.Text) < 51) = False Then
                                txtMedNonMedAvailable.Text = "Medical"
                                txtClassAvailable.Text = "Medical"
                                labelreason.Text = "Entry Age More than 50"

                            ElseIf CDbl(Mid(ComboQual.Text, 1, 1)) < 0 Then
                                txtMedNonMedAvailable.Text = "Medical"
                                txtClassAvailable.Text = "Medical"
                                labelreason.Text = "Education Qualification to be higher."

                            ElseIf Val(txtSumAtRisk.Text) > 50000 Then
                                ' In the 46–50 band, only sums up to 50,000 stay Non Medical under
                                ' Non standard -I.
                                txtMedNonMedAvailable.Text = "Medical"
                                txtClassAvailable.Text = "Medical"
                                labelreason.Text = "sum at risk more than 50,000"
                            Else
                                txtMedNonMedAvailable.Text = "Non Medical General"
                                txtClassAvailable.Text = "Others"

                            End If
                        End If
                    End If
                End If
                '**********others                        '*****nonst 2 and 3"
                If txtClass.Text = "Others" Then
                    ' Only the lower-case "standard" spellings written by
                    ' ComboAgeProofType_SelectedIndexChanged match here and at the -I test above.
                    If ComboAgeProofClassification.Text = "Non standard -II" Or ComboAgeProofClassification.Text = "Non standard -III" Then
                        ' These term, maturity and age checks run before any plan test, so they
                        ' apply to every plan, whether it is later excluded, allowed or unlisted.
                        If gbl.SelectedPolTerm > 25 Then
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Pol term More than 25"
                            txtClassAvailable.Text = "Medical"

                        ElseIf gbl.SelectedPolTerm + Val(txtEntryAge.Text) > 65 Then
                            ' Worked example: a policy term of 20 and an entry age of 47 add up to
                            ' 67, which is over 65, so the result is Medical. A term of 20 at age
                            ' 45 gives exactly 65 and passes.
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Maturty age more than 65."
                            txtClassAvailable.Text = "Medical"

                        ElseIf Val(txtEntryAge.Text) > 50 Then
                            ' Ages over 50 stop here, so the out-of-range age branch further down
                            ' in this block is reached only by ages under 18.
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Entry age more than 50."
                            txtClassAvailable.Text = "Medical"

                        ElseIf txtPlanCode.Text = "186" Then
                            ' Plans 186 and 149 share a cap of age 45 and are matched as exact
                            ' text. At 45 or under, neither branch writes anything, so the click
                            ' ends with the appropriate-choices prompt.
                            If Val(txtEntryAge.Text) > 45 Then
                                txtMedNonMedAvailable.Text = "Medical"
                                labelreason.Text = "Entry age in plan 186 more than 45."
                                txtClassAvailable.Text = "Medical"
                            End If

                        ElseIf txtPlanCode.Text = "149" Then
                            If Val(txtEntryAge.Text) > 45 Then
                                txtMedNonMedAvailable.Text = "Medical"
                                labelreason.Text = "Entry age more than 45."
                                txtClassAvailable.Text = "Medical"
                            End If

                        ElseIf Val(txtPlanCode.Text) = 190 Or Val(txtPlanCode.Text) = 5 Or Val(txtPlanCode.Text) = 5 Or Val(txtPlanCode.Text) = 8 Or Val(txtPlanCode.Text) = 43 Or Val(txtPlanCode.Text) = 58 Or Val(txtPlanCode.Text) = 52 Or Val(txtPlanCode.Text) = 164 Or Val(txtPlanCode.Text) = 177 Then
                            ' Plans 5 and 8 are excluded outright under -II and -III. Plans 103,
                            ' 106, 107, 108 and 168, which the Standard and -I blocks accept,
                            ' appear in neither list of this block, so they write nothing and end
                            ' with the prompt.
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Plan not allowed."
                            txtClassAvailable.Text = "Medical"

                        ElseIf gbl.SelectedCISA > 0.0 Then
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Critical Rider Taken"
                            txtClassAvailable.Text = "Medical"

                        ElseIf gbl.SelectedTermRiderSA > 0.0 Then
                            txtMedNonMedAvailable.Text = "Medical"
                            labelreason.Text = "Term Rider Taken."
                            txtClassAvailable.Text = "Medical"

                        ElseIf Val(txtPlanCode.Text) = 48 Or Val(txtPlanCode.Text) = 14 Or Val(txtPlanCode.Text) = 75 Or Val(txtPlanCode.Text) = 90 Or Val(txtPlanCode.Text) = 91 Or Val(txtPlanCode.Text) = 93 Or Val(txtPlanCode.Text) = 136 Or Val(txtPlanCode.Text) = 149 Or Val(txtPlanCode.Text) = 165 Or Val(txtPlanCode.Text) = 178 Or Val(txtPlanCode.Text) = 179 Or Val(txtPlanCode.Text) = 181 Or Val(txtPlanCode.Text) = 186 Then
                            ' Non standard -II and -III share these limits, all strict: 200,000
                            ' for ages 18–35, 100,000 for 36–45, and 50,000 for 46–50.
                            If (Val(txtEntryAge.Text) > 17 And Val(txtEntryAge.Text) < 36) Then
                                If CDbl(Mid(ComboQual.Text, 1, 1)) < 0 Then
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"
                                    labelreason.Text = "Education Qualification to be higher."

                                ElseIf Val(txtSumAtRisk.Text) > 200000 Then
                                    ' Worked example: age 30, plan 14, no riders, term 20 and sum
                                    ' 250,000 give Medical with this reason. At 200,000 the same
                                    ' case is Non Medical General with class Others.
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"
                                    labelreason.Text = "sum at risk more than 2,00,000"

                                Else
                                    txtMedNonMedAvailable.Text = "Non Medical General"
                                    txtClassAvailable.Text = "Others"
                                End If
                            ElseIf (Val(txtEntryAge.Text) > 35 And Val(txtEntryAge.Text) < 46) Then
                                If CDbl(Mid(ComboQual.Text, 1, 1)) < 0 Then
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"
                                    labelreason.Text = "Education Qualification to be higher."

                                ElseIf Val(txtSumAtRisk.Text) > 100000 Then
                                    ' Worked example: age 40, term 20 (reaching 60 at maturity),
                                    ' plan 75 and sum 150,000 give Medical here, since the 36–45
                                    ' limit is 100,000.
                                    txtMedNonMedAvailable.Text = "Medical"
                                    txtClassAvailable.Text = "Medical"
                                    labelreason.Text = "sum at risk more than 1,00,000"
                                Else
                                    txtMedNonMedAvailable.Text = "Non Medical General"
                                    txtClassAvailable.Text = "Others"
                                End If

                            ElseIf (Val(txtEntryAge.Text) > 45 And Val(txtEntryAge.Text) < 51) = False Then
                                txtMedNonMedAvailable.Text = "Medical"
                                txtClassAvailable.Text = "Medical"
                                labelreason.Text = "Entry age more than 50."

                            ElseIf CDbl(Mid(ComboQual.Text, 1, 1)) < 0 Then
                                txtMedNonMedAvailable.Text = "Medical"
                                txtClassAvailable.Text = "Medical"
                                labelreason.Text = "Education Qualification to be higher."

                            ElseIf Val(txtSumAtRisk.Text) > 50000 Then
                                txtMedNonMedAvailable.Text = "Medical"
                                txtClassAvailable.Text = "Medical"
                                labelreason.Text = "sum at risk more than 50,000"
                            Else
                                txtMedNonMedAvailable.Text = "Non Medical General"
                                txtClassAvailable.Text = "Others"

                            End If
                        End If
                    End If
                End If

                '***************************OTHER ENDS
                labelreason.Visible = True
                ' An empty result means no branch matched this combination of class, plan and
                ' proof.
                If txtMedNonMedAvailable.Text <> "" Then
                    ' The reports box is cleared on every decision and refilled only for a Medical
                    ' outcome, so a Non Medical result never shows an old report list.
                    TxtQReports.Text = "" : If txtMedNonMedAvailable.Text = "Medical" Then Reports()
                Else
                    ' The reason label is visible but empty in this case, because every output was
                    ' cleared when the class check passed.
                    MsgBox("Pl. Make appropriate choices", MsgBoxStyle.Information, gbl.strCompany)
                End If
            Else
                ' A proof type must be chosen to get this far, and choosing one always fills the
                ' classification. This message therefore appears only when that box's text has
                ' been cleared by hand.
                MsgBox("Classification of age proof blank")
            End If
        Else
            MsgBox("Non Medical Underwriting class not chosen from below here", MsgBoxStyle.Information, gbl.strCompany)
            RichTextBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Copies the current inputs and results into the gbl fields. The result fields hold what the
    ''' last Get Decision click wrote, or empty text if there was none.
    ''' </summary>
    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btnReport.Click
        ' Each value is copied as text, including empty results when no decision has been made.
        ' The Catch discards any exception, so a failing assignment keeps the earlier copies and
        ' skips the rest.
        Try
            gbl.SelectedQualification = ComboQual.Text
            gbl.SelectedAgeType = ComboAgeProofType.Text
            gbl.SelectedAgeStandard = ComboAgeProofClassification.Text
            gbl.SelectedClaimUnderwriting = txtMedNonMed.Text
            gbl.SelectedClaimClass = txtClass.Text
            ' The available category and class are read straight from their boxes. A tab click
            ' after a decision clears them, so the copies here are empty in that case.
            gbl.SelectedAvailCat = txtMedNonMedAvailable.Text
            gbl.SelectedAvailClass = txtClassAvailable.Text
            gbl.SelectedSpecialReport = TxtQReports.Text
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Picks the special reports from entry age and sum at risk alone, using four age bands: under
    ''' 36, 36–45, 46–55 and over 55. Within each band the sum ranges leave no gaps, so every sum
    ''' matches exactly one list. This runs only for a Medical outcome.
    ''' </summary>
    Private Sub Reports()
        ' Worked example: a General Medical result at age 30 with sum 1,300,000 lands in the first
        ' range and shows NO SPECIAL REPORTS. The sum only broke the non-medical limit, not the
        ' first report limit.
        If Val(txtEntryAge.Text) < 36 Then
            ' Each upper bound is written as one more than the limit, so a sum of exactly
            ' 1,500,000 still needs no reports.
            If Val(txtSumAtRisk.Text) < 1500001 Then
                TxtQReports.Text = "NO SPECIAL REPORTS"
            ElseIf Val(txtSumAtRisk.Text) > 1500000 And Val(txtSumAtRisk.Text) < 3500001 Then
                ' Worked example: age 30 with sum 2,000,000 falls in the 1,500,001–3,500,000 range
                ' and gets this list.
                TxtQReports.Text = "FBS, LIPIDOGRAM, ELISA for HIV, Hb%"
            ElseIf Val(txtSumAtRisk.Text) > 3500000 And Val(txtSumAtRisk.Text) < 5000001 Then
                TxtQReports.Text = "Rest ECG, SBT13, RUA, HB%"
            ElseIf Val(txtSumAtRisk.Text) > 5000000 Then
                TxtQReports.Text = "Rest ECG, Haemogram, SBT13, RUA"
            End If

        End If
        ' The age bands do not overlap, so only one of them ever writes TxtQReports.
        If Val(txtEntryAge.Text) > 35 And Val(txtEntryAge.Text) < 46 Then
            ' Worked example: age 40 with sum 1,200,000 is over the 1,000,000 no-report limit and
            ' gets the LIPIDOGRAM list on the next branch.
            If Val(txtSumAtRisk.Text) < 1000001 Then
                TxtQReports.Text = "NO SPECIAL REPORTS"
            ElseIf Val(txtSumAtRisk.Text) > 1000000 And Val(txtSumAtRisk.Text) < 1500001 Then
                TxtQReports.Text = "LIPIDOGRAM, FBS, RUA, ELISA for HIV, Hb%"
            ElseIf Val(txtSumAtRisk.Text) > 1500000 And Val(txtSumAtRisk.Text) < 3500001 Then
                TxtQReports.Text = "Rest ECG, SBT13, RUA, HB%"
            ElseIf Val(txtSumAtRisk.Text) > 3500000 And Val(txtSumAtRisk.Text) < 5000001 Then
                TxtQReports.Text = "Rest ECG, SBT13, RUA, CTMT"
            ElseIf Val(txtSumAtRisk.Text) > 5000000 Then
                TxtQReports.Text = "Rest ECG, Haemogram, SBT13, RUA, CTMT, HbA1c"
            End If

        End If
        'ENTRY AGE MORE THAN 45 and less than 56 years
        If Val(txtEntryAge.Text) > 45 And Val(txtEntryAge.Text) < 56 Then
            ' From age 46, the no-report limit drops to 200,000. Worked example: age 50 with sum
            ' 300,000 gets REST ECG,FBS.
            If Val(txtSumAtRisk.Text) < 200001 Then
                TxtQReports.Text = "NO SPECIAL REPORTS"
            ElseIf Val(txtSumAtRisk.Text) > 200000 And Val(txtSumAtRisk.Text) < 500001 Then
                TxtQReports.Text = "REST ECG,FBS"
            ElseIf Val(txtSumAtRisk.Text) > 500000 And Val(txtSumAtRisk.Text) < 1000001 Then
                TxtQReports.Text = "Rest ECG, Lipidogram,FBS, RUA, HB%"
            ElseIf Val(txtSumAtRisk.Text) > 1000000 And Val(txtSumAtRisk.Text) < 1500001 Then
                TxtQReports.Text = "Rest ECG, SBT13, RUA, Hb%"
            ElseIf Val(txtSumAtRisk.Text) > 1500000 And Val(txtSumAtRisk.Text) < 3500001 Then
                TxtQReports.Text = "Rest ECG, Haemogram, SBT13, RUA, CTMT"
            ElseIf Val(txtSumAtRisk.Text) > 3500000 And Val(txtSumAtRisk.Text) < 5000001 Then
                TxtQReports.Text = "Rest ECG, Haemogram, SBT13, RUA, CTMT, HbA1c"
            ElseIf Val(txtSumAtRisk.Text) > 5000000 Then
                TxtQReports.Text = "Rest ECG, Haemogram, SBT13, RUA, CTMT, HbA1c, Chest Xray"
            End If


        End If
        ' Over age 55, some report is required at every sum, even in the lowest band.
        If Val(txtEntryAge.Text) > 55 Then
            ' Worked example: age 60 with sum 100,000 still gets Rest ECG, FBS.
            If Val(txtSumAtRisk.Text) < 200001 Then
                TxtQReports.Text = "Rest ECG, FBS"
            ElseIf Val(txtSumAtRisk.Text) > 200000 And Val(txtSumAtRisk.Text) < 500001 Then
                TxtQReports.Text = "REST ECG,Lipidogram, FBS, RUA, Hb%"
            ElseIf Val(txtSumAtRisk.Text) > 500000 And Val(txtSumAtRisk.Text) < 1000001 Then
                TxtQReports.Text = "Rest ECG, Lipidogram,FBS, RUA, HB%"
            ElseIf Val(txtSumAtRisk.Text) > 1000000 And Val(txtSumAtRisk.Text) < 1500001 Then
                TxtQReports.Text = "Rest ECG, Haemogram, SBT13, RUA, CTMT"
            ElseIf Val(txtSumAtRisk.Text) > 1500000 And Val(txtSumAtRisk.Text) < 3500001 Then
                TxtQReports.Text = "Rest ECG, Haemogram, SBT13, RUA, CTMT, HbA1C"
            ElseIf Val(txtSumAtRisk.Text) > 3500000 And Val(txtSumAtRisk.Text) < 5000001 Then
                TxtQReports.Text = "Rest ECG, Haemogram, SBT13, RUA, CTMT, HbA1c, ChestXRay"
            ElseIf Val(txtSumAtRisk.Text) > 5000000 Then
                TxtQReports.Text = "Rest ECG, Haemogram, SBT13, RUA, CTMT, HbA1c, Chest Xray"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The tab index maps to a class: 0 Special, 1 General, 2 Major Students, 3 Others. The
    ''' txtClass strings must match the ones tested in btnFinalise_Click, and the tab pages must
    ''' keep this order. Earlier results are cleared so one class's decision is never shown under
    ''' another.
    ''' </summary>
    Private Sub tcMedical_Click(sender As Object, e As EventArgs) Handles tcMedical.Click
        ' White is the tab-click state. btnFinalise_Click switches the label to Black when it
        ' writes a result.
        labelreason.ForeColor = Color.White
        ' Clearing the outputs when the claimed class changes keeps btnReport_Click from copying a
        ' result that was decided for another class.
        labelreason.Text = "" : txtClassAvailable.Text = "" : txtMedNonMedAvailable.Text = ""
        If tcMedical.SelectedIndex = 0 Then
            ' Every tab writes the same category, Non Medical, into txtMedNonMed. Only txtClass
            ' tells the rule chains apart.
            txtMedNonMed.Text = "Non Medical"
            txtClass.Text = "Special"
            ' A nested panel shows only when every panel around it is visible. Panel3 sits inside
            ' Panel2, Panel4 inside Panel3, and Panel6 inside Panel4.
            Panel3.Hide() : Panel2.Show()
            ' SelectedReportType goes to gbl as soon as the header is clicked, unlike the other
            ' values, which wait for btnReport_Click.
            gbl.SelectedReportType = "Non Medical Special"
        ElseIf tcMedical.SelectedIndex = 1 Then
            ' Only Panel3 is shown for index 1. Panel2 keeps whatever visibility Load or an
            ' earlier click gave it.
            Panel3.Show()
            txtMedNonMed.Text = "Non Medical"
            txtClass.Text = "General"
            gbl.SelectedReportType = "Non Medical General"
        ElseIf tcMedical.SelectedIndex = 2 Then
            txtMedNonMed.Text = "Non Medical"
            txtClass.Text = "Major Students"
            Panel4.Show() : Panel6.Hide()
            gbl.SelectedReportType = "Non Medical Major Students"
        ElseIf tcMedical.SelectedIndex = 3 Then
            ' Panel6 lies behind RichTextBox8 inside Panel4, so it is brought to the front.
            Panel4.Show() : Panel6.Show() : Panel6.BringToFront()
            txtMedNonMed.Text = "Non Medical"
            txtClass.Text = "Others"
            gbl.SelectedReportType = "Non Medical Others"
        End If
    End Sub
    ''' <summary>
    ''' Runs whenever the proof type selection changes, including changes made with the keyboard in
    ''' the drop-down list. It rewrites the classification each time, so picking a new proof type
    ''' replaces any text typed into the classification box.
    ''' </summary>
    Private Sub ComboAgeProofType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboAgeProofType.SelectedIndexChanged
        ' The class is chosen from SelectedIndex, not the item text, so the mapping depends only
        ' on position. Renaming an item keeps its class, but moving it does not.
        Dim n As Integer = ComboAgeProofType.SelectedIndex
        ' Clearing first leaves the box listing only the class that matches the chosen proof, in
        ' place of the nineteen entries added in Load.
        ComboAgeProofClassification.Items.Clear()
        ' The index ranges follow the order in which Load adds items to ComboAgeProofType. Indexes
        ' 0–7 are Standard, 8–9 are Non standard -I, 10–12 are Non standard -II, and every other
        ' index (13–18) is Non standard -III. If a proof type is inserted or moved in Load, its
        ' class shifts unless these bounds move with it. A SelectedIndex of -1 satisfies n < 8 and
        ' yields Standard.
        If n < 8 Then
            ComboAgeProofClassification.Text = "Standard"
            ComboAgeProofClassification.Items.Add("Standard")
        ElseIf n > 7 And n < 10 Then
            ' The Others branches in btnFinalise_Click compare against these exact strings, case
            ' included, so the spelling here and there must stay the same.
            ComboAgeProofClassification.Text = "Non standard -I"
            ComboAgeProofClassification.Items.Add("Non standard -I")
        ElseIf (n > 9 And n < 13) = False Then
            ' Worked example: PAN Card sits at index 8 and gets Non standard -I above, while
            ' Horoscope sits at index 13 and falls through to this -III branch.
            ComboAgeProofClassification.Text = "Non standard -III"
            ComboAgeProofClassification.Items.Add("Non standard -III")
        Else
            ' Only indexes 10 to 12 reach here. For example, ESIS Card at index 10 gets Non
            ' standard -II.
            ComboAgeProofClassification.Text = "Non standard -II"
            ComboAgeProofClassification.Items.Add("Non standard -II")
        End If
    End Sub
End Class
