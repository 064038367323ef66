Partial Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PremiumCalculation))
        Me.txtST = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtChildAgewhenPolicyMatures = New System.Windows.Forms.TextBox()
        Me.txtPropAge = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.pmdobyyyy = New System.Windows.Forms.TextBox()
        Me.pmdobmm = New System.Windows.Forms.TextBox()
        Me.pmdobdd = New System.Windows.Forms.TextBox()
        Me.pmdocyyyy = New System.Windows.Forms.TextBox()
        Me.pmdocmm = New System.Windows.Forms.TextBox()
        Me.pmdocdd = New System.Windows.Forms.TextBox()
        Me.TabPrmModal = New System.Windows.Forms.Label()
        Me.txtBasicSAModalPremium = New System.Windows.Forms.TextBox()
        Me.txtAgeExtraPrm = New System.Windows.Forms.TextBox()
        Me.cbAgeExtra = New System.Windows.Forms.CheckBox()
        Me.txtPWBsa = New System.Windows.Forms.TextBox()
        Me.txtPWBprm = New System.Windows.Forms.TextBox()
        Me.cbPWB = New System.Windows.Forms.CheckBox()
        Me.txtCIRsa = New System.Windows.Forms.TextBox()
        Me.txtCIRprm = New System.Windows.Forms.TextBox()
        Me.cbCIR = New System.Windows.Forms.CheckBox()
        Me.txtTRSA = New System.Windows.Forms.TextBox()
        Me.txtTRprm = New System.Windows.Forms.TextBox()
        Me.cbTRsa = New System.Windows.Forms.CheckBox()
        Me.cbAB = New System.Windows.Forms.CheckBox()
        Me.txtABprm = New System.Windows.Forms.TextBox()
        Me.txtABsa = New System.Windows.Forms.TextBox()
        Me.btncAL = New System.Windows.Forms.Button()
        Me.lblST = New System.Windows.Forms.Label()
        Me.lblAge = New System.Windows.Forms.Label()
        Me.EntryAge = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDOB = New System.Windows.Forms.Label()
        Me.txtTotalModalPremium = New System.Windows.Forms.TextBox()
        Me.pmpremiumterm = New System.Windows.Forms.TextBox()
        Me.pmpolicyterm = New System.Windows.Forms.TextBox()
        Me.PMSumAssured = New System.Windows.Forms.TextBox()
        Me.pmMODE = New System.Windows.Forms.ComboBox()
        Me.pmPLANCODE = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'txtST
        '
        Me.txtST.Location = New System.Drawing.Point(537, 234)
        Me.txtST.Name = "txtST"
        Me.txtST.Size = New System.Drawing.Size(100, 20)
        Me.txtST.TabIndex = 97
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(42, 153)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 13)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "Pol. Mat Age (of child)"
        '
        'txtChildAgewhenPolicyMatures
        '
        Me.txtChildAgewhenPolicyMatures.Location = New System.Drawing.Point(175, 151)
        Me.txtChildAgewhenPolicyMatures.Name = "txtChildAgewhenPolicyMatures"
        Me.txtChildAgewhenPolicyMatures.Size = New System.Drawing.Size(41, 20)
        Me.txtChildAgewhenPolicyMatures.TabIndex = 95
        '
        'txtPropAge
        '
        Me.txtPropAge.Location = New System.Drawing.Point(175, 174)
        Me.txtPropAge.Name = "txtPropAge"
        Me.txtPropAge.Size = New System.Drawing.Size(41, 20)
        Me.txtPropAge.TabIndex = 94
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(42, 176)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 93
        Me.Label9.Text = "Proposer's Age"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(318, 191)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "Premium"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(226, 191)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "SA"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(121, 388)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtTotal.TabIndex = 90
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(57, 386)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(31, 13)
        Me.lblTotal.TabIndex = 89
        Me.lblTotal.Text = "Total"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(122, 362)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(98, 20)
        Me.TextBox1.TabIndex = 88
        '
        'pmdobyyyy
        '
        Me.pmdobyyyy.Location = New System.Drawing.Point(224, 18)
        Me.pmdobyyyy.Name = "pmdobyyyy"
        Me.pmdobyyyy.Size = New System.Drawing.Size(41, 20)
        Me.pmdobyyyy.TabIndex = 87
        '
        'pmdobmm
        '
        Me.pmdobmm.Location = New System.Drawing.Point(179, 18)
        Me.pmdobmm.Name = "pmdobmm"
        Me.pmdobmm.Size = New System.Drawing.Size(41, 20)
        Me.pmdobmm.TabIndex = 86
        '
        'pmdobdd
        '
        Me.pmdobdd.Location = New System.Drawing.Point(133, 18)
        Me.pmdobdd.Name = "pmdobdd"
        Me.pmdobdd.Size = New System.Drawing.Size(41, 20)
        Me.pmdobdd.TabIndex = 85
        '
        'pmdocyyyy
        '
        Me.pmdocyyyy.Location = New System.Drawing.Point(225, 52)
        Me.pmdocyyyy.Name = "pmdocyyyy"
        Me.pmdocyyyy.Size = New System.Drawing.Size(41, 20)
        Me.pmdocyyyy.TabIndex = 84
        '
        'pmdocmm
        '
        Me.pmdocmm.Location = New System.Drawing.Point(178, 52)
        Me.pmdocmm.Name = "pmdocmm"
        Me.pmdocmm.Size = New System.Drawing.Size(41, 20)
        Me.pmdocmm.TabIndex = 83
        '
        'pmdocdd
        '
        Me.pmdocdd.Location = New System.Drawing.Point(133, 52)
        Me.pmdocdd.Name = "pmdocdd"
        Me.pmdocdd.Size = New System.Drawing.Size(41, 20)
        Me.pmdocdd.TabIndex = 82
        '
        'TabPrmModal
        '
        Me.TabPrmModal.AutoSize = True
        Me.TabPrmModal.Location = New System.Drawing.Point(231, 131)
        Me.TabPrmModal.Name = "TabPrmModal"
        Me.TabPrmModal.Size = New System.Drawing.Size(52, 13)
        Me.TabPrmModal.TabIndex = 81
        Me.TabPrmModal.Text = "Base Prm"
        '
        'txtBasicSAModalPremium
        '
        Me.txtBasicSAModalPremium.Location = New System.Drawing.Point(308, 127)
        Me.txtBasicSAModalPremium.Name = "txtBasicSAModalPremium"
        Me.txtBasicSAModalPremium.Size = New System.Drawing.Size(83, 20)
        Me.txtBasicSAModalPremium.TabIndex = 80
        '
        'txtAgeExtraPrm
        '
        Me.txtAgeExtraPrm.Location = New System.Drawing.Point(308, 308)
        Me.txtAgeExtraPrm.Name = "txtAgeExtraPrm"
        Me.txtAgeExtraPrm.Size = New System.Drawing.Size(76, 20)
        Me.txtAgeExtraPrm.TabIndex = 79
        '
        'cbAgeExtra
        '
        Me.cbAgeExtra.AutoSize = True
        Me.cbAgeExtra.Location = New System.Drawing.Point(44, 311)
        Me.cbAgeExtra.Name = "cbAgeExtra"
        Me.cbAgeExtra.Size = New System.Drawing.Size(72, 17)
        Me.cbAgeExtra.TabIndex = 78
        Me.cbAgeExtra.Text = "Age Extra"
        Me.cbAgeExtra.UseVisualStyleBackColor = True
        '
        'txtPWBsa
        '
        Me.txtPWBsa.Location = New System.Drawing.Point(205, 285)
        Me.txtPWBsa.Name = "txtPWBsa"
        Me.txtPWBsa.Size = New System.Drawing.Size(76, 20)
        Me.txtPWBsa.TabIndex = 77
        '
        'txtPWBprm
        '
        Me.txtPWBprm.Location = New System.Drawing.Point(308, 285)
        Me.txtPWBprm.Name = "txtPWBprm"
        Me.txtPWBprm.Size = New System.Drawing.Size(76, 20)
        Me.txtPWBprm.TabIndex = 76
        '
        'cbPWB
        '
        Me.cbPWB.AutoSize = True
        Me.cbPWB.Location = New System.Drawing.Point(44, 288)
        Me.cbPWB.Name = "cbPWB"
        Me.cbPWB.Size = New System.Drawing.Size(74, 17)
        Me.cbPWB.TabIndex = 75
        Me.cbPWB.Text = "PWB rider"
        Me.cbPWB.UseVisualStyleBackColor = True
        '
        'txtCIRsa
        '
        Me.txtCIRsa.Location = New System.Drawing.Point(205, 259)
        Me.txtCIRsa.Name = "txtCIRsa"
        Me.txtCIRsa.Size = New System.Drawing.Size(76, 20)
        Me.txtCIRsa.TabIndex = 74
        '
        'txtCIRprm
        '
        Me.txtCIRprm.Location = New System.Drawing.Point(308, 259)
        Me.txtCIRprm.Name = "txtCIRprm"
        Me.txtCIRprm.Size = New System.Drawing.Size(76, 20)
        Me.txtCIRprm.TabIndex = 73
        '
        'cbCIR
        '
        Me.cbCIR.AutoSize = True
        Me.cbCIR.Location = New System.Drawing.Point(44, 262)
        Me.cbCIR.Name = "cbCIR"
        Me.cbCIR.Size = New System.Drawing.Size(89, 17)
        Me.cbCIR.TabIndex = 72
        Me.cbCIR.Text = "Critical Illness"
        Me.cbCIR.UseVisualStyleBackColor = True
        '
        'txtTRSA
        '
        Me.txtTRSA.Location = New System.Drawing.Point(205, 233)
        Me.txtTRSA.Name = "txtTRSA"
        Me.txtTRSA.Size = New System.Drawing.Size(76, 20)
        Me.txtTRSA.TabIndex = 71
        '
        'txtTRprm
        '
        Me.txtTRprm.Location = New System.Drawing.Point(308, 233)
        Me.txtTRprm.Name = "txtTRprm"
        Me.txtTRprm.Size = New System.Drawing.Size(76, 20)
        Me.txtTRprm.TabIndex = 70
        '
        'cbTRsa
        '
        Me.cbTRsa.AutoSize = True
        Me.cbTRsa.Location = New System.Drawing.Point(44, 236)
        Me.cbTRsa.Name = "cbTRsa"
        Me.cbTRsa.Size = New System.Drawing.Size(78, 17)
        Me.cbTRsa.TabIndex = 69
        Me.cbTRsa.Text = "Term Rider"
        Me.cbTRsa.UseVisualStyleBackColor = True
        '
        'cbAB
        '
        Me.cbAB.AutoSize = True
        Me.cbAB.Location = New System.Drawing.Point(44, 210)
        Me.cbAB.Name = "cbAB"
        Me.cbAB.Size = New System.Drawing.Size(104, 17)
        Me.cbAB.TabIndex = 68
        Me.cbAB.Text = "Accident Benefit"
        Me.cbAB.UseVisualStyleBackColor = True
        '
        'txtABprm
        '
        Me.txtABprm.Location = New System.Drawing.Point(308, 207)
        Me.txtABprm.Name = "txtABprm"
        Me.txtABprm.Size = New System.Drawing.Size(76, 20)
        Me.txtABprm.TabIndex = 67
        '
        'txtABsa
        '
        Me.txtABsa.Location = New System.Drawing.Point(205, 207)
        Me.txtABsa.Name = "txtABsa"
        Me.txtABsa.Size = New System.Drawing.Size(76, 20)
        Me.txtABsa.TabIndex = 66
        '
        'btncAL
        '
        Me.btncAL.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btncAL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btncAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncAL.ForeColor = System.Drawing.Color.White
        Me.btncAL.Location = New System.Drawing.Point(234, 337)
        Me.btncAL.Name = "btncAL"
        Me.btncAL.Size = New System.Drawing.Size(150, 26)
        Me.btncAL.TabIndex = 65
        Me.btncAL.Text = "Calculate Premium"
        Me.btncAL.UseVisualStyleBackColor = False
        '
        'lblST
        '
        Me.lblST.AutoSize = True
        Me.lblST.Location = New System.Drawing.Point(57, 364)
        Me.lblST.Name = "lblST"
        Me.lblST.Size = New System.Drawing.Size(64, 13)
        Me.lblST.TabIndex = 64
        Me.lblST.Text = "Service Tax"
        '
        'lblAge
        '
        Me.lblAge.AutoSize = True
        Me.lblAge.Location = New System.Drawing.Point(288, 20)
        Me.lblAge.Name = "lblAge"
        Me.lblAge.Size = New System.Drawing.Size(29, 13)
        Me.lblAge.TabIndex = 63
        Me.lblAge.Text = "AGE"
        '
        'EntryAge
        '
        Me.EntryAge.Location = New System.Drawing.Point(321, 18)
        Me.EntryAge.Name = "EntryAge"
        Me.EntryAge.Size = New System.Drawing.Size(71, 20)
        Me.EntryAge.TabIndex = 62
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(59, 340)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "PREMIUM"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(41, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Pol Term/PPT"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(288, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "SA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(51, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "Plan"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(274, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Mode"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "DOC"
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.Location = New System.Drawing.Point(47, 17)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(30, 13)
        Me.lblDOB.TabIndex = 55
        Me.lblDOB.Text = "DOB"
        '
        'txtTotalModalPremium
        '
        Me.txtTotalModalPremium.Location = New System.Drawing.Point(122, 337)
        Me.txtTotalModalPremium.Name = "txtTotalModalPremium"
        Me.txtTotalModalPremium.Size = New System.Drawing.Size(98, 20)
        Me.txtTotalModalPremium.TabIndex = 54
        '
        'pmpremiumterm
        '
        Me.pmpremiumterm.Location = New System.Drawing.Point(175, 127)
        Me.pmpremiumterm.Name = "pmpremiumterm"
        Me.pmpremiumterm.Size = New System.Drawing.Size(41, 20)
        Me.pmpremiumterm.TabIndex = 53
        '
        'pmpolicyterm
        '
        Me.pmpolicyterm.Location = New System.Drawing.Point(133, 127)
        Me.pmpolicyterm.Name = "pmpolicyterm"
        Me.pmpolicyterm.Size = New System.Drawing.Size(41, 20)
        Me.pmpolicyterm.TabIndex = 52
        '
        'PMSumAssured
        '
        Me.PMSumAssured.Location = New System.Drawing.Point(321, 53)
        Me.PMSumAssured.Name = "PMSumAssured"
        Me.PMSumAssured.Size = New System.Drawing.Size(70, 20)
        Me.PMSumAssured.TabIndex = 51
        '
        'pmMODE
        '
        Me.pmMODE.FormattingEnabled = True
        Me.pmMODE.Location = New System.Drawing.Point(308, 92)
        Me.pmMODE.Name = "pmMODE"
        Me.pmMODE.Size = New System.Drawing.Size(83, 21)
        Me.pmMODE.TabIndex = 50
        '
        'pmPLANCODE
        '
        Me.pmPLANCODE.FormattingEnabled = True
        Me.pmPLANCODE.Location = New System.Drawing.Point(133, 89)
        Me.pmPLANCODE.Name = "pmPLANCODE"
        Me.pmPLANCODE.Size = New System.Drawing.Size(116, 21)
        Me.pmPLANCODE.TabIndex = 49
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(499, 176)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(150, 129)
        Me.Panel1.TabIndex = 98
        '
        'PremiumCalculation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(452, 428)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtChildAgewhenPolicyMatures)
        Me.Controls.Add(Me.txtPropAge)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.pmdobyyyy)
        Me.Controls.Add(Me.pmdobmm)
        Me.Controls.Add(Me.pmdobdd)
        Me.Controls.Add(Me.pmdocyyyy)
        Me.Controls.Add(Me.pmdocmm)
        Me.Controls.Add(Me.pmdocdd)
        Me.Controls.Add(Me.TabPrmModal)
        Me.Controls.Add(Me.txtBasicSAModalPremium)
        Me.Controls.Add(Me.txtAgeExtraPrm)
        Me.Controls.Add(Me.cbAgeExtra)
        Me.Controls.Add(Me.txtPWBsa)
        Me.Controls.Add(Me.txtPWBprm)
        Me.Controls.Add(Me.cbPWB)
        Me.Controls.Add(Me.txtCIRsa)
        Me.Controls.Add(Me.txtCIRprm)
        Me.Controls.Add(Me.cbCIR)
        Me.Controls.Add(Me.txtTRSA)
        Me.Controls.Add(Me.txtTRprm)
        Me.Controls.Add(Me.cbTRsa)
        Me.Controls.Add(Me.cbAB)
        Me.Controls.Add(Me.txtABprm)
        Me.Controls.Add(Me.txtABsa)
        Me.Controls.Add(Me.btncAL)
        Me.Controls.Add(Me.lblST)
        Me.Controls.Add(Me.lblAge)
        Me.Controls.Add(Me.EntryAge)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDOB)
        Me.Controls.Add(Me.txtTotalModalPremium)
        Me.Controls.Add(Me.pmpremiumterm)
        Me.Controls.Add(Me.pmpolicyterm)
        Me.Controls.Add(Me.PMSumAssured)
        Me.Controls.Add(Me.pmMODE)
        Me.Controls.Add(Me.pmPLANCODE)
        Me.Controls.Add(Me.txtST)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PremiumCalculation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PremiumCalculation"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtST As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtChildAgewhenPolicyMatures As System.Windows.Forms.TextBox
    Friend WithEvents txtPropAge As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
End Class
