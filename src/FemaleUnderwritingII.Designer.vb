<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FemaleUnderwritingII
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FemaleUnderwritingII))
        Me.txtEntryAge = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSumAtRisk = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnFinalise = New System.Windows.Forms.Button()
        Me.ComboAgeProofType = New System.Windows.Forms.ComboBox()
        Me.ComboAgeProofClassification = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboQual = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPlanCode = New System.Windows.Forms.TextBox()
        Me.txtClass = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtQReports = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtClassAvailable = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMedNonMedAvailable = New System.Windows.Forms.TextBox()
        Me.ComboMF = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tcMedical = New System.Windows.Forms.TabControl()
        Me.tpMedicalSpecial = New System.Windows.Forms.TabPage()
        Me.tpGenMedical = New System.Windows.Forms.TabPage()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.tpGenStudent = New System.Windows.Forms.TabPage()
        Me.tpGenOther = New System.Windows.Forms.TabPage()
        Me.RichTextBox5 = New System.Windows.Forms.RichTextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnReport = New System.Windows.Forms.Button()
        Me.txtPlanName = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labelreason = New System.Windows.Forms.Label()
        Me.txtPPT = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.txtMedNonMed = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RichTextBox8 = New System.Windows.Forms.RichTextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.RichTextBox9 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox7 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox6 = New System.Windows.Forms.RichTextBox()
        Me.tcMedical.SuspendLayout()
        Me.tpGenMedical.SuspendLayout()
        Me.tpGenStudent.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        'txtEntryAge
        Me.txtEntryAge.Location = New System.Drawing.Point(265, 12)
        Me.txtEntryAge.Name = "txtEntryAge"
        Me.txtEntryAge.Size = New System.Drawing.Size(51, 20)
        Me.txtEntryAge.TabIndex = 0
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(199, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Entry Age"
        'txtSumAtRisk
        Me.txtSumAtRisk.Location = New System.Drawing.Point(446, 11)
        Me.txtSumAtRisk.Name = "txtSumAtRisk"
        Me.txtSumAtRisk.Size = New System.Drawing.Size(116, 20)
        Me.txtSumAtRisk.TabIndex = 2
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(320, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Sum Assured at Risk"
        'btnFinalise
        Me.btnFinalise.Location = New System.Drawing.Point(696, 114)
        Me.btnFinalise.Name = "btnFinalise"
        Me.btnFinalise.Size = New System.Drawing.Size(132, 32)
        Me.btnFinalise.TabIndex = 4
        Me.btnFinalise.Text = "Get Decision"
        Me.btnFinalise.UseVisualStyleBackColor = True
        'ComboAgeProofType
        Me.ComboAgeProofType.FormattingEnabled = True
        Me.ComboAgeProofType.Location = New System.Drawing.Point(67, 41)
        Me.ComboAgeProofType.Name = "ComboAgeProofType"
        Me.ComboAgeProofType.Size = New System.Drawing.Size(495, 21)
        Me.ComboAgeProofType.TabIndex = 5
        'ComboAgeProofClassification
        Me.ComboAgeProofClassification.FormattingEnabled = True
        Me.ComboAgeProofClassification.Location = New System.Drawing.Point(723, 41)
        Me.ComboAgeProofClassification.Name = "ComboAgeProofClassification"
        Me.ComboAgeProofClassification.Size = New System.Drawing.Size(188, 21)
        Me.ComboAgeProofClassification.TabIndex = 6
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(2, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Age Proof"
        'ComboQual
        Me.ComboQual.FormattingEnabled = True
        Me.ComboQual.Location = New System.Drawing.Point(739, 11)
        Me.ComboQual.Name = "ComboQual"
        Me.ComboQual.Size = New System.Drawing.Size(173, 21)
        Me.ComboQual.TabIndex = 8
        'TextBox1
        Me.TextBox1.Location = New System.Drawing.Point(140, 70)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(175, 20)
        Me.TextBox1.TabIndex = 9
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(3, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Claimed Underwriting"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(1, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Plan Name"
        'txtPlanCode
        Me.txtPlanCode.Location = New System.Drawing.Point(254, 6)
        Me.txtPlanCode.Name = "txtPlanCode"
        Me.txtPlanCode.Size = New System.Drawing.Size(15, 20)
        Me.txtPlanCode.TabIndex = 12
        'txtClass
        Me.txtClass.Location = New System.Drawing.Point(408, 74)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(154, 20)
        Me.txtClass.TabIndex = 13
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(325, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Claimed Class"
        'RichTextBox1
        Me.RichTextBox1.Location = New System.Drawing.Point(132, 18)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(327, 167)
        Me.RichTextBox1.TabIndex = 15
        Me.RichTextBox1.Text = ""
        'RichTextBox4
        Me.RichTextBox4.Location = New System.Drawing.Point(696, 453)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.Size = New System.Drawing.Size(107, 90)
        Me.RichTextBox4.TabIndex = 17
        Me.RichTextBox4.Text = "dsdsadsdsadsdsddsdsd"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(693, 254)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Special Reports"
        'TxtQReports
        Me.TxtQReports.Location = New System.Drawing.Point(577, 205)
        Me.TxtQReports.Name = "TxtQReports"
        Me.TxtQReports.Size = New System.Drawing.Size(297, 20)
        Me.TxtQReports.TabIndex = 19
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(618, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Available Class"
        'txtClassAvailable
        Me.txtClassAvailable.Location = New System.Drawing.Point(723, 70)
        Me.txtClassAvailable.Name = "txtClassAvailable"
        Me.txtClassAvailable.Size = New System.Drawing.Size(186, 20)
        Me.txtClassAvailable.TabIndex = 21
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(618, 291)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(134, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Available Underwriting Cat."
        'txtMedNonMedAvailable
        Me.txtMedNonMedAvailable.Location = New System.Drawing.Point(775, 291)
        Me.txtMedNonMedAvailable.Name = "txtMedNonMedAvailable"
        Me.txtMedNonMedAvailable.Size = New System.Drawing.Size(130, 20)
        Me.txtMedNonMedAvailable.TabIndex = 23
        'ComboMF
        Me.ComboMF.FormattingEnabled = True
        Me.ComboMF.Location = New System.Drawing.Point(594, 11)
        Me.ComboMF.Name = "ComboMF"
        Me.ComboMF.Size = New System.Drawing.Size(61, 21)
        Me.ComboMF.TabIndex = 24
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(565, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Sex"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(659, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Qualification"
        'tcMedical
        Me.tcMedical.Controls.Add(Me.tpMedicalSpecial)
        Me.tcMedical.Controls.Add(Me.tpGenMedical)
        Me.tcMedical.Controls.Add(Me.tpGenStudent)
        Me.tcMedical.Controls.Add(Me.tpGenOther)
        Me.tcMedical.Location = New System.Drawing.Point(31, 123)
        Me.tcMedical.Name = "tcMedical"
        Me.tcMedical.SelectedIndex = 0
        Me.tcMedical.Size = New System.Drawing.Size(591, 242)
        Me.tcMedical.TabIndex = 27
        Me.tcMedical.TabStop = False
        'tpMedicalSpecial
        Me.tpMedicalSpecial.Location = New System.Drawing.Point(4, 22)
        Me.tpMedicalSpecial.Name = "tpMedicalSpecial"
        Me.tpMedicalSpecial.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMedicalSpecial.Size = New System.Drawing.Size(583, 216)
        Me.tpMedicalSpecial.TabIndex = 0
        Me.tpMedicalSpecial.Text = "Non Medical Special"
        Me.tpMedicalSpecial.UseVisualStyleBackColor = True
        'tpGenMedical
        Me.tpGenMedical.Controls.Add(Me.RichTextBox2)
        Me.tpGenMedical.Location = New System.Drawing.Point(4, 22)
        Me.tpGenMedical.Name = "tpGenMedical"
        Me.tpGenMedical.Size = New System.Drawing.Size(583, 216)
        Me.tpGenMedical.TabIndex = 1
        Me.tpGenMedical.Text = "Non Medical General"
        Me.tpGenMedical.UseVisualStyleBackColor = True
        'RichTextBox2
        Me.RichTextBox2.Location = New System.Drawing.Point(121, 30)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(285, 92)
        Me.RichTextBox2.TabIndex = 0
        Me.RichTextBox2.Text = "dtrftgyhu"
        'tpGenStudent
        Me.tpGenStudent.Controls.Add(Me.RichTextBox1)
        Me.tpGenStudent.Location = New System.Drawing.Point(4, 22)
        Me.tpGenStudent.Name = "tpGenStudent"
        Me.tpGenStudent.Size = New System.Drawing.Size(583, 216)
        Me.tpGenStudent.TabIndex = 2
        Me.tpGenStudent.Text = "Non Medical General Student"
        Me.tpGenStudent.UseVisualStyleBackColor = True
        'tpGenOther
        Me.tpGenOther.Location = New System.Drawing.Point(4, 22)
        Me.tpGenOther.Name = "tpGenOther"
        Me.tpGenOther.Size = New System.Drawing.Size(583, 216)
        Me.tpGenOther.TabIndex = 3
        Me.tpGenOther.Text = "Non Medical General Other"
        Me.tpGenOther.UseVisualStyleBackColor = True
        'RichTextBox5
        Me.RichTextBox5.Location = New System.Drawing.Point(723, 383)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.Size = New System.Drawing.Size(62, 41)
        Me.RichTextBox5.TabIndex = 0
        Me.RichTextBox5.Text = ""
        'Panel5
        Me.Panel5.Location = New System.Drawing.Point(31, 421)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(290, 122)
        Me.Panel5.TabIndex = 28
        'btnReport
        Me.btnReport.Location = New System.Drawing.Point(696, 145)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(132, 32)
        Me.btnReport.TabIndex = 29
        Me.btnReport.Text = "Report"
        Me.btnReport.UseVisualStyleBackColor = True
        Me.btnReport.Visible = False
        'txtPlanName
        Me.txtPlanName.Location = New System.Drawing.Point(67, 11)
        Me.txtPlanName.Name = "txtPlanName"
        Me.txtPlanName.Size = New System.Drawing.Size(126, 20)
        Me.txtPlanName.TabIndex = 30
        'Panel1
        Me.Panel1.Controls.Add(Me.labelreason)
        Me.Panel1.Controls.Add(Me.txtPPT)
        Me.Panel1.Location = New System.Drawing.Point(283, 398)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(307, 257)
        Me.Panel1.TabIndex = 31
        'labelreason
        Me.labelreason.AutoSize = True
        Me.labelreason.ForeColor = System.Drawing.Color.White
        Me.labelreason.Location = New System.Drawing.Point(10, 41)
        Me.labelreason.Name = "labelreason"
        Me.labelreason.Size = New System.Drawing.Size(70, 13)
        Me.labelreason.TabIndex = 33
        Me.labelreason.Text = "LabelReason"
        'txtPPT
        Me.txtPPT.Location = New System.Drawing.Point(283, 6)
        Me.txtPPT.Name = "txtPPT"
        Me.txtPPT.Size = New System.Drawing.Size(15, 20)
        Me.txtPPT.TabIndex = 32
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(618, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Age Proof Type"
        'RichTextBox3
        Me.RichTextBox3.Location = New System.Drawing.Point(809, 453)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(103, 90)
        Me.RichTextBox3.TabIndex = 35
        Me.RichTextBox3.Text = "dsfdsfdsfdsfdsfdd"
        'txtMedNonMed
        Me.txtMedNonMed.Location = New System.Drawing.Point(959, 41)
        Me.txtMedNonMed.Name = "txtMedNonMed"
        Me.txtMedNonMed.Size = New System.Drawing.Size(100, 20)
        Me.txtMedNonMed.TabIndex = 36
        'Panel2
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.RichTextBox6)
        Me.Panel2.Location = New System.Drawing.Point(-4, 119)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(618, 219)
        Me.Panel2.TabIndex = 1
        'Panel3
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.RichTextBox7)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(619, 219)
        Me.Panel3.TabIndex = 2
        'Panel4
        Me.Panel4.Controls.Add(Me.RichTextBox8)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Location = New System.Drawing.Point(3, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(619, 219)
        Me.Panel4.TabIndex = 3
        'RichTextBox8
        Me.RichTextBox8.Location = New System.Drawing.Point(10, 6)
        Me.RichTextBox8.Name = "RichTextBox8"
        Me.RichTextBox8.Size = New System.Drawing.Size(605, 202)
        Me.RichTextBox8.TabIndex = 0
        Me.RichTextBox8.Text = "NON MEDICAL GENERAL - STUDENTS " & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & "Students within age group of 18-25"
        'Panel6
        Me.Panel6.Controls.Add(Me.RichTextBox9)
        Me.Panel6.Location = New System.Drawing.Point(8, 8)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(619, 219)
        Me.Panel6.TabIndex = 4
        'RichTextBox9
        Me.RichTextBox9.Location = New System.Drawing.Point(10, 6)
        Me.RichTextBox9.Name = "RichTextBox9"
        Me.RichTextBox9.Size = New System.Drawing.Size(605, 202)
        Me.RichTextBox9.TabIndex = 0
        Me.RichTextBox9.Text = resources.GetString("RichTextBox9.Text")
        'RichTextBox7
        Me.RichTextBox7.Location = New System.Drawing.Point(10, 6)
        Me.RichTextBox7.Name = "RichTextBox7"
        Me.RichTextBox7.Size = New System.Drawing.Size(605, 202)
        Me.RichTextBox7.TabIndex = 0
        Me.RichTextBox7.Text = resources.GetString("RichTextBox7.Text")
        'RichTextBox6
        Me.RichTextBox6.Location = New System.Drawing.Point(16, 6)
        Me.RichTextBox6.Name = "RichTextBox6"
        Me.RichTextBox6.Size = New System.Drawing.Size(584, 202)
        Me.RichTextBox6.TabIndex = 0
        Me.RichTextBox6.Text = resources.GetString("RichTextBox6.Text")
        'FemaleUnderwritingII
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1244, 649)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.RichTextBox3)
        Me.Controls.Add(Me.RichTextBox4)
        Me.Controls.Add(Me.txtMedNonMed)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtPlanName)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.RichTextBox5)
        Me.Controls.Add(Me.tcMedical)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ComboMF)
        Me.Controls.Add(Me.txtMedNonMedAvailable)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtClassAvailable)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtQReports)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtClass)
        Me.Controls.Add(Me.txtPlanCode)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ComboQual)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboAgeProofClassification)
        Me.Controls.Add(Me.ComboAgeProofType)
        Me.Controls.Add(Me.btnFinalise)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSumAtRisk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEntryAge)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FemaleUnderwritingII"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FemaleUnderwritingII"
        Me.tcMedical.ResumeLayout(False)
        Me.tpGenMedical.ResumeLayout(False)
        Me.tpGenStudent.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtEntryAge As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSumAtRisk As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnFinalise As System.Windows.Forms.Button
    Friend WithEvents ComboAgeProofType As System.Windows.Forms.ComboBox
    Friend WithEvents ComboAgeProofClassification As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboQual As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPlanCode As System.Windows.Forms.TextBox
    Friend WithEvents txtClass As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox4 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtQReports As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtClassAvailable As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMedNonMedAvailable As System.Windows.Forms.TextBox
    Friend WithEvents ComboMF As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tpMedicalSpecial As System.Windows.Forms.TabPage
    Friend WithEvents tpGenMedical As System.Windows.Forms.TabPage
    Friend WithEvents tpGenStudent As System.Windows.Forms.TabPage
    Friend WithEvents tpGenOther As System.Windows.Forms.TabPage
    Friend WithEvents RichTextBox5 As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents txtPlanName As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtPPT As System.Windows.Forms.TextBox
    Friend WithEvents labelreason As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    Friend WithEvents txtMedNonMed As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RichTextBox6 As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents RichTextBox7 As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents RichTextBox9 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox8 As System.Windows.Forms.RichTextBox
    Friend WithEvents tcMedical As System.Windows.Forms.TabControl
End Class
