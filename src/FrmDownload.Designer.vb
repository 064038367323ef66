<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDownload
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDownload))
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.LB_Support_dotnetfx2 = New System.Windows.Forms.ListBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LB_Support = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LB_Other = New System.Windows.Forms.ListBox()
        Me.LB_ECircular = New System.Windows.Forms.ListBox()
        Me.LB_Forms = New System.Windows.Forms.ListBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(354, 21)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(88, 22)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Support"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton5.Location = New System.Drawing.Point(611, 21)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(71, 22)
        Me.RadioButton5.TabIndex = 2
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Other"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(624, 388)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 20)
        Me.Label6.TabIndex = 36
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(481, 21)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(87, 22)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Dot Net"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(225, 21)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(78, 22)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Forms"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'LB_Support_dotnetfx2
        '
        Me.LB_Support_dotnetfx2.FormattingEnabled = True
        Me.LB_Support_dotnetfx2.ItemHeight = 16
        Me.LB_Support_dotnetfx2.Items.AddRange(New Object() {"dotnetfx.exe", "instmsia.exe", "WindowsInstaller-KB893803-v2-x86.exe"})
        Me.LB_Support_dotnetfx2.Location = New System.Drawing.Point(874, 554)
        Me.LB_Support_dotnetfx2.Name = "LB_Support_dotnetfx2"
        Me.LB_Support_dotnetfx2.Size = New System.Drawing.Size(316, 68)
        Me.LB_Support_dotnetfx2.TabIndex = 32
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(17, 21)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(135, 22)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Plan Circulars"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(6, 385)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(100, 22)
        Me.CheckBox1.TabIndex = 35
        Me.CheckBox1.Text = "Select All"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.DataGridView1.Location = New System.Drawing.Point(5, 72)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(709, 311)
        Me.DataGridView1.TabIndex = 34
        '
        'Column1
        '
        Me.Column1.HeaderText = "Select"
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "File Name"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 300
        '
        'Column3
        '
        Me.Column3.HeaderText = "FileFullName"
        Me.Column3.Name = "Column3"
        Me.Column3.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton5)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(709, 56)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(748, 584)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 17)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Support/dotnetfx2"
        '
        'LB_Support
        '
        Me.LB_Support.FormattingEnabled = True
        Me.LB_Support.ItemHeight = 16
        Me.LB_Support.Items.AddRange(New Object() {"AdbeRdr940_en_US.exe"})
        Me.LB_Support.Location = New System.Drawing.Point(874, 503)
        Me.LB_Support.Name = "LB_Support"
        Me.LB_Support.Size = New System.Drawing.Size(316, 36)
        Me.LB_Support.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(784, 518)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 17)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Support"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(784, 410)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 17)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "ECircular"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(784, 273)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 17)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Forms"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(784, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 17)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Other"
        '
        'LB_Other
        '
        Me.LB_Other.FormattingEnabled = True
        Me.LB_Other.ItemHeight = 16
        Me.LB_Other.Items.AddRange(New Object() {"Bonus 2017-18.pdf", "Club Membership Rules and Benefits.pdf", "cm.pdf", "ExcelPolicy.xls", "NonMedical.pdf", "NonResidentIndians.pdf", "Underw.pdf"})
        Me.LB_Other.Location = New System.Drawing.Point(874, 106)
        Me.LB_Other.Name = "LB_Other"
        Me.LB_Other.Size = New System.Drawing.Size(316, 100)
        Me.LB_Other.TabIndex = 25
        '
        'LB_ECircular
        '
        Me.LB_ECircular.FormattingEnabled = True
        Me.LB_ECircular.ItemHeight = 16
        Me.LB_ECircular.Items.AddRange(New Object() {"830 Limited Premium Endowment.pdf", "831 JEEVAN SANGAM.pdf", "832 NEW CHILDREN’S MONEY BACK PLAN.pdf", "833 JEEVAN LAKSHYA.pdf", "834 JEEVAN TARUN.pdf", "836 Jeevan Labh.pdf", "838 Jeevan Pragati.pdf", "841 Bima Diamond.pdf", "845 Jeevan Umang.pdf", "Amulya Jeevan - II 823.pdf", "Amulya Jeevan.htm", "Anmol Jeevan - II 822.pdf", "Bima Account - I.pdf", "Bima Account - II.pdf", "Bima Bachat.htm", "Child Career Plan.htm", "Child Future Plan.htm", "Clarification Circular  Jeevan Seltavex VI.pdf", "Endowment Plus.pdf", "Flexi Plus.pdf", "Health Protection Plus.pdf", "Jeevan Aastha.pdf", "Jeevan Seltavex 189.pdf", "Jeevan Seltavex- VI.htm", "Jeevan Amrit.htm", "Jeevan Ankur.pdf", "Jeevan Arogya 904.pdf", "Jeevan Arogya.pdf", "Jeevan Bharati-I.pdf", "Jeevan Madhur.htm", "Jeevan Nischay.pdf", "JEEVAN RAKSHAK Plan No.827.pdf", "Jeevan Saathi Plus.pdf", "Jeevan Saral.htm", "Jeevan Sugam.pdf", "Jeevan Tarang.htm", "Jeevan Varsha.pdf", "Jeevan Vriddhi.pdf", "Komal Jeevan.htm", "Market Plus-I.htm", "Market Plus.htm", "MixPlan.pdf", "Money Plus-I.htm", "Money Plus.htm", "New Bima Bachat 816.pdf", "New Bima Gold.htm", "New Endowment 814.pdf", "New Jeevan Anand 815.pdf", "New Jeevan Nidhi 818.pdf", "New Jeevan Nidhi.pdf", "New Mony Back 820.pdf", "New Mony Back 821.pdf", "Pension Plus.pdf", "PROFIT PLUS.htm", "Samridhi Plus.pdf", "SglPlan.pdf", "Single Premium Endowment 817.pdf", "Wealth Plus.pdf"})
        Me.LB_ECircular.Location = New System.Drawing.Point(874, 358)
        Me.LB_ECircular.Name = "LB_ECircular"
        Me.LB_ECircular.Size = New System.Drawing.Size(316, 132)
        Me.LB_ECircular.TabIndex = 24
        '
        'LB_Forms
        '
        Me.LB_Forms.FormattingEnabled = True
        Me.LB_Forms.ItemHeight = 16
        Me.LB_Forms.Items.AddRange(New Object() {"003.pdf", "043.pdf", "161proposalform.pdf", "300.pdf", "300BN.pdf", "3179A.pdf", "3237.pdf", "3251.pdf", "3251B.pdf", "3260.pdf", "3264.pdf", "3265.pdf", "3293.pdf", "3307.pdf", "3309.pdf", "3320A.pdf", "3334.pdf", "3338.pdf", "3341.pdf", "3342.pdf", "3343.pdf", "3344.pdf", "340.pdf", "3510.pdf", "360.pdf", "3738.pdf", "3740.pdf", "3741.pdf", "3750.pdf", "3751.pdf", "3756.pdf", "3762.pdf", "3783.pdf", "3783A.pdf", "3801.pdf", "3815.pdf", "3825.pdf", "3848.pdf", "400.pdf", "460_rev.pdf", "500.pdf", "502.pdf", "503.pdf", "5049.pdf", "506.pdf", "5074.pdf", "5096.pdf", "5180.pdf", "680.pdf", "680.pdf.pdf", "700.pdf", "720.pdf", "902.pdf", "903.pdf", "913.pdf", "Addendum Caesarean.pdf", "AddendumCaesarean.pdf", "Age Declaration.pdf", "AgeDeclaration.pdf", "AgentSample_questions.pdf", "agricultureincome.pdf", "AnmolJeevan.pdf", "appform.pdf", "ApplicationForm.pdf", "Army Personnel.pdf", "Arogya_policy_doc.pdf", "Ashadeep.pdf", "AssignmentForValuableConsideration.pdf", "Assignment_3815.pdf", "Assignment_Absolut.Val.Consideration.pdf", "Assignment_Absolut_Val_Consideration.pdf", "BalVidya.pdf", "BimaAccount.pdf", "BimaAccount805.pdf", "BimaAccount806.pdf", "Bima_AccountII.pdf", "BST.pdf", "BST1.pdf", "CAES.pdf", "Caesarean.pdf", "Cat 1 Females Addendum.pdf", "CBC-ESR Report.pdf", "CBC-ESR.pdf", "CeaseareanForm.pdf", "CeaseareanForm_1.pdf", "ChangeOfNomination.pdf", "Chest X-Ray.pdf", "clubmaster.pdf", "Club_MemberShip.pdf", "CLUB_MEMBERSHIP_RULES.pdf", "CNSuestionaire.pdf", "CompInsChartPHolderWise(1).pdf", "ConsFamiPhysRepo_1.pdf", "Cosent_Of_Employer_for_Endorsment.pdf", "Datasheet.pdf", "deathclaimform3801.pdf", "DocumentChecklist.pdf", "DOCUMENTS_REQUIRED_CHECKLIST.pdf", "ECG Annexure.pdf", "ELISA FOR HIV.pdf", "ElisaForHIV.pdf", "Employer-Employee_scheme.pdf", "Endowment_Plus.pdf", "Endownment14.pdf", "FemaleLives.pdf", "Female_CategoryForm.pdf", "form no. 5049.pdf", "Form2.pdf", "Form295.pdf", "form300.pdf", "Form3102A.pdf", "Form311.pdf", "Form3124.pdf", "Form3130A.pdf", "Form3170.pdf", "Form3171.pdf", "Form3184.pdf", "Form3237A.pdf", "Form3242A.pdf", "Form3247.pdf", "Form3293A.pdf", "Form3543.pdf", "form380.pdf", "Form3815.pdf", "form440.pdf", "Form5056.pdf", "Form5058.pdf", "Form5058A.pdf", "form5096.pdf", "Form5220_Age.pdf", "Form680.pdf", "Form700.pdf", "FormNo.(460).pdf", "FormNo.3801(DischargeForm).pdf", "Form_5059.pdf", "Form_5088.pdf", "Form_5089.pdf", "Form_5091.pdf", "Form_5092.pdf", "FortunePLus.pdf", "FreshNomination(FormNo.3264).pdf", "FUPupdateprocess.pdf", "Haemogram.pdf", "HealthPlus.pdf", "HealthProtection902.pdf", "IndemnityBond(FormNo.1).pdf", "IndemnityBond(FormNo.3756).pdf", "IndemnityBond(FormNo.3762).pdf", "IndemnityBond(FormNo.3815).pdf", "InsuranceCounselor.pdf", "IPR-F300.pdf", "IPR-F340.pdf", "IPR-F360.pdf", "JanRakshapolicy.pdf", "JeevanAmrit.pdf", "JeevanAnand.pdf", "JeevanAnurag.pdf", "JEEVANAROGYA.pdf", "jeevanchaya.pdf", "JeevanKishor.pdf", "JeevanMitra.pdf", "JeevanMitra188.pdf", "JeevanNidhi.pdf", "JeevanPramukh.pdf", "JeevanSaral.pdf", "JeevanSathi.pdf", "Jeevansharal.pdf", "JeevanShree.pdf", "JeevanSurbhi.PDF", "JeevanTarang.pdf", "JeevanVriddhi.pdf", "Jeevan_Ankur.pdf", "JEEVAN_VISHWAS.pdf", "KMI.PDF", "KomalJeevan.pdf", "LIC_OF_India_GSValue.pdf", "Lipidogram-Copy.pdf", "Lipidogram.pdf", "LoanApplication(FormNo.5196).pdf", "lubmaster.pdf", "MarineQuestionaire.pdf", "Marketplus-1.pdf", "MarketPlus.pdf", "MaturityClaim(FormNo.3825).pdf", "MaturityClaim(FormNo.5180).pdf", "MedicalReport.PDF", "MedicalUnder.pdf", "Merchant Marine.pdf", "MoralHazardReport.pdf", "MR.pdf", "MultiProposal.pdf", "NEFT.pdf", "NewAgeDeclaration.pdf", "NewBimaGold.pdf", "NewDataSheet.PDF", "NewDocumentCheckList.pdf", "NewForm3260.pdf", "NewForm3293A.pdf", "NewForm340.pdf", "NewForm400.pdf", "NewLipidogram.pdf", "New_Physician-SPQ001.pdf", "New_Special_MHR_3251.pdf", "NonMedSplSchm.pdf", "NonResidentIndians.pdf", "NRIQuestionnair.pdf", "OccupationQueries.pdf", "OccupationQuest.pdf", "OccupExtraPrem.pdf", "Opthalmic.pdf", "P3783A.pdf", "P3825.pdf", "P5180.pdf", "Partnership_insurance.pdf", "PBalVidya.pdf", "PBimaNivesh.Pdf", "PensionPlusProposalForm.pdf", "PENSION_PLUS.pdf", "perfinq.pdf", "PersonalHealthStatement(FormNo.680).pdf", "Personal_Data_Form.pdf", "PFQ.pdf", "PFQuestionaire.pdf", "PFQ_FORM.pdf", "Physician Report.pdf", "PhysiciansReport.pdf", "Phys_Rep_LIC03_012.pdf", "plan-102.pdf", "plan-103.pdf", "plan-106.pdf", "plan-107.pdf", "plan-108.pdf", "plan-114.pdf", "plan-133.pdf", "plan-14.pdf", "plan-149.pdf", "plan-159.pdf", "plan-162.pdf", "plan-164.pdf", "plan-167.pdf", "plan-168.pdf", "plan-169.pdf", "plan-177.pdf", "plan-178.pdf", "plan-181.pdf", "plan-184.pdf", "plan-185.pdf", "plan-186.pdf", "plan-187.pdf", "plan-188.pdf", "plan-189.pdf", "plan-190.pdf", "plan-194.pdf", "plan-195.pdf", "plan-196.pdf", "plan-197.pdf", "plan-199.pdf", "plan-2.pdf", "plan-43.pdf", "plan-48.pdf", "plan-5.pdf", "plan-75.pdf", "plan-8.pdf", "plan-801.pdf", "plan-88.pdf", "plan-89.pdf", "plan-90.pdf", "plan-901.pdf", "plan-91.pdf", "plan-93.pdf", "plan147.pdf", "plan148.pdf", "plan165.pdf", "plan175.pdf", "plan191.pdf", "plan192.pdf", "plan193.pdf", "PolicyRevival(FormNo.700).pdf", "PolicyRevival(FormNo.720).pdf", "ProcessFlowChart.pdf", "Process_Flowchart.pdf", "ProfitPlus.pdf", "Profitplus.pptx", "Prop Form - 802.pdf", "QueryForm(FormNo.311).pdf", "Questionnaires.pdf", "Rest_ECG.pdf", "RUA.pdf", "SAMRIDHIPLUSPLANNO_804.pdf", "SBT12.pdf", "SBT13.pdf", "SBT18.pdf", "SMA12.pdf", "SMA18.PDF", "SMA27.pdf", "SPECIAL MHR - WIDOWS.pdf", "SpecialMHR.pdf", "Special_MHR.pdf", "Special_MHR_Anex_B.pdf", "SPQ001.pdf", "surety.pdf", "Surrender(5074).pdf", "SurrenderValue(FormNo.5704).pdf", "SURRENDER_VALUE_LIC.pdf", "SurvivalBenefit(FormNo.5180).pdf", "Tele-PAView.pdf", "TeleP.A.View.pdf", "Tele_Chest PA View.pdf", "TMT.pdf", "TREADMILL-TEST.PDF", "Underwriting.pdf", "Underwritting.pdf", "UrineAnalysis.pdf", "URINE_ANALYSIS.PDF"})
        Me.LB_Forms.Location = New System.Drawing.Point(874, 216)
        Me.LB_Forms.Name = "LB_Forms"
        Me.LB_Forms.Size = New System.Drawing.Size(316, 132)
        Me.LB_Forms.TabIndex = 23
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(5, 412)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(709, 23)
        Me.ProgressBar1.TabIndex = 22
        Me.ProgressBar1.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Teal
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button1.Location = New System.Drawing.Point(131, 442)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(414, 48)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "Download"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'FrmDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(726, 525)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LB_Support_dotnetfx2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LB_Support)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LB_Other)
        Me.Controls.Add(Me.LB_ECircular)
        Me.Controls.Add(Me.LB_Forms)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDownload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents LB_Support_dotnetfx2 As System.Windows.Forms.ListBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LB_Support As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LB_Other As System.Windows.Forms.ListBox
    Friend WithEvents LB_ECircular As System.Windows.Forms.ListBox
    Friend WithEvents LB_Forms As System.Windows.Forms.ListBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
