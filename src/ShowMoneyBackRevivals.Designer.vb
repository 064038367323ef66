Partial Class ShowMoneyBackRevivals
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShowMoneyBackRevivals))
        Me.ThisdayYYYY2 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtMM1 = New System.Windows.Forms.TextBox
        Me.txtPolicyNo = New System.Windows.Forms.TextBox
        Me.ThisdayMM2 = New System.Windows.Forms.TextBox
        Me.txtDOCdd = New System.Windows.Forms.TextBox
        Me.txtDOCmm = New System.Windows.Forms.TextBox
        Me.txtDOCyyyy = New System.Windows.Forms.TextBox
        Me.ThisdayDD2 = New System.Windows.Forms.TextBox
        Me.txtDD1 = New System.Windows.Forms.TextBox
        Me.txtSA = New System.Windows.Forms.TextBox
        Me.txtYYYY1 = New System.Windows.Forms.TextBox
        Me.txtPremium = New System.Windows.Forms.TextBox
        Me.txtosPremiumAmount2 = New System.Windows.Forms.TextBox
        Me.txtosPremiumAmount = New System.Windows.Forms.TextBox
        Me.txtlatefee2 = New System.Windows.Forms.TextBox
        Me.txtSB1 = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPlanAndTerms = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtFUPdd = New System.Windows.Forms.TextBox
        Me.txtFUPmm = New System.Windows.Forms.TextBox
        Me.txtMode = New System.Windows.Forms.TextBox
        Me.txtFUPyyyy = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnShowPMdata = New System.Windows.Forms.Button
        Me.btnCreateFile = New System.Windows.Forms.Button
        Me.txtPremiumCount = New System.Windows.Forms.TextBox
        Me.PP01 = New System.Windows.Forms.ProgressBar
        Me.btnPrintLetter = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtlatefee = New System.Windows.Forms.TextBox
        Me.txtTotalDues2 = New System.Windows.Forms.TextBox
        Me.txtTotalDues = New System.Windows.Forms.TextBox
        Me.txtSB2 = New System.Windows.Forms.TextBox
        Me.txtPremiumCount2 = New System.Windows.Forms.TextBox
        Me.txtNet2 = New System.Windows.Forms.TextBox
        Me.txtNet1 = New System.Windows.Forms.TextBox
        Me.txtValidUptoYYYY1 = New System.Windows.Forms.TextBox
        Me.txtValidUptoYYYY2 = New System.Windows.Forms.TextBox
        Me.txtValidUptoMM1 = New System.Windows.Forms.TextBox
        Me.txtValidUptoMM2 = New System.Windows.Forms.TextBox
        Me.txtvaliduptoDD1 = New System.Windows.Forms.TextBox
        Me.txtValidUptoDD2 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtYYYYtoday = New System.Windows.Forms.TextBox
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.Column3 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtMMtoday = New System.Windows.Forms.TextBox
        Me.txtDDtoday = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ThisdayYYYY2
        '
        Me.ThisdayYYYY2.Location = New System.Drawing.Point(390, 15)
        Me.ThisdayYYYY2.Name = "ThisdayYYYY2"
        Me.ThisdayYYYY2.Size = New System.Drawing.Size(42, 20)
        Me.ThisdayYYYY2.TabIndex = 39
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(499, 11)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(156, 13)
        Me.Label26.TabIndex = 50
        Me.Label26.Text = "Summary of the Selected Policy"
        '
        'txtMM1
        '
        Me.txtMM1.Location = New System.Drawing.Point(142, 15)
        Me.txtMM1.Name = "txtMM1"
        Me.txtMM1.Size = New System.Drawing.Size(30, 20)
        Me.txtMM1.TabIndex = 40
        '
        'txtPolicyNo
        '
        Me.txtPolicyNo.Location = New System.Drawing.Point(113, 11)
        Me.txtPolicyNo.Name = "txtPolicyNo"
        Me.txtPolicyNo.Size = New System.Drawing.Size(102, 20)
        Me.txtPolicyNo.TabIndex = 64
        '
        'ThisdayMM2
        '
        Me.ThisdayMM2.Location = New System.Drawing.Point(360, 15)
        Me.ThisdayMM2.Name = "ThisdayMM2"
        Me.ThisdayMM2.Size = New System.Drawing.Size(30, 20)
        Me.ThisdayMM2.TabIndex = 41
        '
        'txtDOCdd
        '
        Me.txtDOCdd.Location = New System.Drawing.Point(113, 37)
        Me.txtDOCdd.Name = "txtDOCdd"
        Me.txtDOCdd.Size = New System.Drawing.Size(30, 20)
        Me.txtDOCdd.TabIndex = 63
        '
        'txtDOCmm
        '
        Me.txtDOCmm.Location = New System.Drawing.Point(143, 37)
        Me.txtDOCmm.Name = "txtDOCmm"
        Me.txtDOCmm.Size = New System.Drawing.Size(30, 20)
        Me.txtDOCmm.TabIndex = 62
        '
        'txtDOCyyyy
        '
        Me.txtDOCyyyy.Location = New System.Drawing.Point(173, 37)
        Me.txtDOCyyyy.Name = "txtDOCyyyy"
        Me.txtDOCyyyy.Size = New System.Drawing.Size(42, 20)
        Me.txtDOCyyyy.TabIndex = 61
        '
        'ThisdayDD2
        '
        Me.ThisdayDD2.Location = New System.Drawing.Point(330, 15)
        Me.ThisdayDD2.Name = "ThisdayDD2"
        Me.ThisdayDD2.Size = New System.Drawing.Size(30, 20)
        Me.ThisdayDD2.TabIndex = 43
        '
        'txtDD1
        '
        Me.txtDD1.Location = New System.Drawing.Point(112, 15)
        Me.txtDD1.Name = "txtDD1"
        Me.txtDD1.Size = New System.Drawing.Size(30, 20)
        Me.txtDD1.TabIndex = 42
        '
        'txtSA
        '
        Me.txtSA.Location = New System.Drawing.Point(112, 65)
        Me.txtSA.Name = "txtSA"
        Me.txtSA.Size = New System.Drawing.Size(103, 20)
        Me.txtSA.TabIndex = 60
        '
        'txtYYYY1
        '
        Me.txtYYYY1.Location = New System.Drawing.Point(172, 15)
        Me.txtYYYY1.Name = "txtYYYY1"
        Me.txtYYYY1.Size = New System.Drawing.Size(42, 20)
        Me.txtYYYY1.TabIndex = 38
        '
        'txtPremium
        '
        Me.txtPremium.Location = New System.Drawing.Point(112, 89)
        Me.txtPremium.Name = "txtPremium"
        Me.txtPremium.Size = New System.Drawing.Size(103, 20)
        Me.txtPremium.TabIndex = 59
        '
        'txtosPremiumAmount2
        '
        Me.txtosPremiumAmount2.Location = New System.Drawing.Point(361, 64)
        Me.txtosPremiumAmount2.Name = "txtosPremiumAmount2"
        Me.txtosPremiumAmount2.Size = New System.Drawing.Size(71, 20)
        Me.txtosPremiumAmount2.TabIndex = 37
        '
        'txtosPremiumAmount
        '
        Me.txtosPremiumAmount.Location = New System.Drawing.Point(143, 63)
        Me.txtosPremiumAmount.Name = "txtosPremiumAmount"
        Me.txtosPremiumAmount.Size = New System.Drawing.Size(69, 20)
        Me.txtosPremiumAmount.TabIndex = 36
        '
        'txtlatefee2
        '
        Me.txtlatefee2.Location = New System.Drawing.Point(363, 87)
        Me.txtlatefee2.Name = "txtlatefee2"
        Me.txtlatefee2.Size = New System.Drawing.Size(70, 20)
        Me.txtlatefee2.TabIndex = 35
        '
        'txtSB1
        '
        Me.txtSB1.Location = New System.Drawing.Point(141, 140)
        Me.txtSB1.Name = "txtSB1"
        Me.txtSB1.Size = New System.Drawing.Size(72, 20)
        Me.txtSB1.TabIndex = 34
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(288, 10)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(143, 20)
        Me.txtName.TabIndex = 58
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(228, 195)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 13)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "Valid Up To"
        '
        'txtPlanAndTerms
        '
        Me.txtPlanAndTerms.Location = New System.Drawing.Point(363, 34)
        Me.txtPlanAndTerms.Name = "txtPlanAndTerms"
        Me.txtPlanAndTerms.Size = New System.Drawing.Size(67, 20)
        Me.txtPlanAndTerms.TabIndex = 57
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(228, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 13)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "Dues As On"
        '
        'txtFUPdd
        '
        Me.txtFUPdd.Location = New System.Drawing.Point(329, 89)
        Me.txtFUPdd.Name = "txtFUPdd"
        Me.txtFUPdd.Size = New System.Drawing.Size(30, 20)
        Me.txtFUPdd.TabIndex = 56
        '
        'txtFUPmm
        '
        Me.txtFUPmm.Location = New System.Drawing.Point(359, 89)
        Me.txtFUPmm.Name = "txtFUPmm"
        Me.txtFUPmm.Size = New System.Drawing.Size(30, 20)
        Me.txtFUPmm.TabIndex = 55
        '
        'txtMode
        '
        Me.txtMode.Location = New System.Drawing.Point(329, 63)
        Me.txtMode.Name = "txtMode"
        Me.txtMode.Size = New System.Drawing.Size(100, 20)
        Me.txtMode.TabIndex = 54
        '
        'txtFUPyyyy
        '
        Me.txtFUPyyyy.Location = New System.Drawing.Point(389, 89)
        Me.txtFUPyyyy.Name = "txtFUPyyyy"
        Me.txtFUPyyyy.Size = New System.Drawing.Size(42, 20)
        Me.txtFUPyyyy.TabIndex = 53
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(18, 66)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(69, 13)
        Me.Label25.TabIndex = 52
        Me.Label25.Text = "Sum Assured"
        '
        'btnShowPMdata
        '
        Me.btnShowPMdata.Location = New System.Drawing.Point(662, 554)
        Me.btnShowPMdata.Name = "btnShowPMdata"
        Me.btnShowPMdata.Size = New System.Drawing.Size(75, 23)
        Me.btnShowPMdata.TabIndex = 48
        Me.btnShowPMdata.Text = "Show Selected policy Details"
        Me.btnShowPMdata.UseVisualStyleBackColor = True
        '
        'btnCreateFile
        '
        Me.btnCreateFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnCreateFile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCreateFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateFile.Location = New System.Drawing.Point(394, 439)
        Me.btnCreateFile.Name = "btnCreateFile"
        Me.btnCreateFile.Size = New System.Drawing.Size(95, 28)
        Me.btnCreateFile.TabIndex = 47
        Me.btnCreateFile.Text = "Search"
        Me.btnCreateFile.UseVisualStyleBackColor = False
        '
        'txtPremiumCount
        '
        Me.txtPremiumCount.Location = New System.Drawing.Point(112, 40)
        Me.txtPremiumCount.Name = "txtPremiumCount"
        Me.txtPremiumCount.Size = New System.Drawing.Size(100, 20)
        Me.txtPremiumCount.TabIndex = 37
        '
        'PP01
        '
        Me.PP01.Location = New System.Drawing.Point(5, 447)
        Me.PP01.Name = "PP01"
        Me.PP01.Size = New System.Drawing.Size(287, 23)
        Me.PP01.TabIndex = 49
        '
        'btnPrintLetter
        '
        Me.btnPrintLetter.Location = New System.Drawing.Point(563, 554)
        Me.btnPrintLetter.Name = "btnPrintLetter"
        Me.btnPrintLetter.Size = New System.Drawing.Size(93, 23)
        Me.btnPrintLetter.TabIndex = 46
        Me.btnPrintLetter.Text = "Print List"
        Me.btnPrintLetter.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Net Payable"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(248, 66)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 13)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "Mode"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 68)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(128, 13)
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "Outstanding Premium Amt"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(252, 89)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 13)
        Me.Label23.TabIndex = 50
        Me.Label23.Text = "F.U.P."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 93)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 13)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "Overdue Interest"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 118)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 13)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "Total Dues"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Less SB Amount"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtPolicyNo)
        Me.Panel3.Controls.Add(Me.txtDOCdd)
        Me.Panel3.Controls.Add(Me.txtDOCmm)
        Me.Panel3.Controls.Add(Me.txtDOCyyyy)
        Me.Panel3.Controls.Add(Me.txtSA)
        Me.Panel3.Controls.Add(Me.txtPremium)
        Me.Panel3.Controls.Add(Me.txtName)
        Me.Panel3.Controls.Add(Me.txtPlanAndTerms)
        Me.Panel3.Controls.Add(Me.txtFUPdd)
        Me.Panel3.Controls.Add(Me.txtFUPmm)
        Me.Panel3.Controls.Add(Me.txtMode)
        Me.Panel3.Controls.Add(Me.txtFUPyyyy)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Location = New System.Drawing.Point(495, 35)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(439, 122)
        Me.Panel3.TabIndex = 45
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Policy No."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(247, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "D.O.C."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(247, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Plan/Pol.term/Prm.term"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Premium"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtPremiumCount)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.ThisdayDD2)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtDD1)
        Me.Panel1.Controls.Add(Me.ThisdayMM2)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtMM1)
        Me.Panel1.Controls.Add(Me.ThisdayYYYY2)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtYYYY1)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtosPremiumAmount2)
        Me.Panel1.Controls.Add(Me.txtosPremiumAmount)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtlatefee2)
        Me.Panel1.Controls.Add(Me.txtSB1)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.txtlatefee)
        Me.Panel1.Controls.Add(Me.txtTotalDues2)
        Me.Panel1.Controls.Add(Me.txtTotalDues)
        Me.Panel1.Controls.Add(Me.txtSB2)
        Me.Panel1.Controls.Add(Me.txtPremiumCount2)
        Me.Panel1.Controls.Add(Me.txtNet2)
        Me.Panel1.Controls.Add(Me.txtNet1)
        Me.Panel1.Controls.Add(Me.txtValidUptoYYYY1)
        Me.Panel1.Controls.Add(Me.txtValidUptoYYYY2)
        Me.Panel1.Controls.Add(Me.txtValidUptoMM1)
        Me.Panel1.Controls.Add(Me.txtValidUptoMM2)
        Me.Panel1.Controls.Add(Me.txtvaliduptoDD1)
        Me.Panel1.Controls.Add(Me.txtValidUptoDD2)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Location = New System.Drawing.Point(495, 168)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(439, 256)
        Me.Panel1.TabIndex = 44
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(228, 69)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(131, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Outstanding Premium Amt."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(228, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Overdue Interest"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(228, 119)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Total Dues"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Dues As On"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(228, 144)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Less SB Amount"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(228, 169)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Net Payable"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(228, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Number of Prms."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(13, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Number of Prms."
        '
        'txtlatefee
        '
        Me.txtlatefee.Location = New System.Drawing.Point(141, 87)
        Me.txtlatefee.Name = "txtlatefee"
        Me.txtlatefee.Size = New System.Drawing.Size(72, 20)
        Me.txtlatefee.TabIndex = 24
        '
        'txtTotalDues2
        '
        Me.txtTotalDues2.Location = New System.Drawing.Point(362, 114)
        Me.txtTotalDues2.Name = "txtTotalDues2"
        Me.txtTotalDues2.Size = New System.Drawing.Size(70, 20)
        Me.txtTotalDues2.TabIndex = 25
        '
        'txtTotalDues
        '
        Me.txtTotalDues.Location = New System.Drawing.Point(141, 113)
        Me.txtTotalDues.Name = "txtTotalDues"
        Me.txtTotalDues.Size = New System.Drawing.Size(71, 20)
        Me.txtTotalDues.TabIndex = 26
        '
        'txtSB2
        '
        Me.txtSB2.Location = New System.Drawing.Point(362, 141)
        Me.txtSB2.Name = "txtSB2"
        Me.txtSB2.Size = New System.Drawing.Size(72, 20)
        Me.txtSB2.TabIndex = 27
        '
        'txtPremiumCount2
        '
        Me.txtPremiumCount2.Location = New System.Drawing.Point(361, 39)
        Me.txtPremiumCount2.Name = "txtPremiumCount2"
        Me.txtPremiumCount2.Size = New System.Drawing.Size(72, 20)
        Me.txtPremiumCount2.TabIndex = 17
        '
        'txtNet2
        '
        Me.txtNet2.Location = New System.Drawing.Point(362, 168)
        Me.txtNet2.Name = "txtNet2"
        Me.txtNet2.Size = New System.Drawing.Size(72, 20)
        Me.txtNet2.TabIndex = 28
        '
        'txtNet1
        '
        Me.txtNet1.Location = New System.Drawing.Point(140, 168)
        Me.txtNet1.Name = "txtNet1"
        Me.txtNet1.Size = New System.Drawing.Size(72, 20)
        Me.txtNet1.TabIndex = 29
        '
        'txtValidUptoYYYY1
        '
        Me.txtValidUptoYYYY1.Location = New System.Drawing.Point(167, 195)
        Me.txtValidUptoYYYY1.Name = "txtValidUptoYYYY1"
        Me.txtValidUptoYYYY1.Size = New System.Drawing.Size(42, 20)
        Me.txtValidUptoYYYY1.TabIndex = 18
        '
        'txtValidUptoYYYY2
        '
        Me.txtValidUptoYYYY2.Location = New System.Drawing.Point(391, 194)
        Me.txtValidUptoYYYY2.Name = "txtValidUptoYYYY2"
        Me.txtValidUptoYYYY2.Size = New System.Drawing.Size(42, 20)
        Me.txtValidUptoYYYY2.TabIndex = 23
        '
        'txtValidUptoMM1
        '
        Me.txtValidUptoMM1.Location = New System.Drawing.Point(137, 195)
        Me.txtValidUptoMM1.Name = "txtValidUptoMM1"
        Me.txtValidUptoMM1.Size = New System.Drawing.Size(30, 20)
        Me.txtValidUptoMM1.TabIndex = 22
        '
        'txtValidUptoMM2
        '
        Me.txtValidUptoMM2.Location = New System.Drawing.Point(361, 194)
        Me.txtValidUptoMM2.Name = "txtValidUptoMM2"
        Me.txtValidUptoMM2.Size = New System.Drawing.Size(30, 20)
        Me.txtValidUptoMM2.TabIndex = 21
        '
        'txtvaliduptoDD1
        '
        Me.txtvaliduptoDD1.Location = New System.Drawing.Point(107, 195)
        Me.txtvaliduptoDD1.Name = "txtvaliduptoDD1"
        Me.txtvaliduptoDD1.Size = New System.Drawing.Size(30, 20)
        Me.txtvaliduptoDD1.TabIndex = 20
        '
        'txtValidUptoDD2
        '
        Me.txtValidUptoDD2.Location = New System.Drawing.Point(331, 194)
        Me.txtValidUptoDD2.Name = "txtValidUptoDD2"
        Me.txtValidUptoDD2.Size = New System.Drawing.Size(30, 20)
        Me.txtValidUptoDD2.TabIndex = 19
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(13, 193)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(63, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Valid Up To"
        '
        'txtYYYYtoday
        '
        Me.txtYYYYtoday.Location = New System.Drawing.Point(881, 7)
        Me.txtYYYYtoday.Name = "txtYYYYtoday"
        Me.txtYYYYtoday.Size = New System.Drawing.Size(42, 20)
        Me.txtYYYYtoday.TabIndex = 40
        '
        'DGV
        '
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column1, Me.Column2, Me.Column6, Me.Column4, Me.Column5, Me.Column7})
        Me.DGV.Location = New System.Drawing.Point(1, 35)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(488, 389)
        Me.DGV.TabIndex = 43
        '
        'Column3
        '
        Me.Column3.HeaderText = "Select"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "Policy No"
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        Me.Column2.HeaderText = "Name"
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column6
        '
        Me.Column6.HeaderText = "Net Required"
        Me.Column6.Name = "Column6"
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        Me.Column4.HeaderText = "Customer Code"
        Me.Column4.Name = "Column4"
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 50
        '
        'Column5
        '
        Me.Column5.HeaderText = "SB%"
        Me.Column5.Name = "Column5"
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 80
        '
        'Column7
        '
        Me.Column7.HeaderText = "Plan & Term"
        Me.Column7.Name = "Column7"
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'txtMMtoday
        '
        Me.txtMMtoday.Location = New System.Drawing.Point(851, 7)
        Me.txtMMtoday.Name = "txtMMtoday"
        Me.txtMMtoday.Size = New System.Drawing.Size(30, 20)
        Me.txtMMtoday.TabIndex = 41
        '
        'txtDDtoday
        '
        Me.txtDDtoday.Location = New System.Drawing.Point(821, 7)
        Me.txtDDtoday.Name = "txtDDtoday"
        Me.txtDDtoday.Size = New System.Drawing.Size(30, 20)
        Me.txtDDtoday.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(777, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Date"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(588, 455)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 51
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'ShowMoneyBackRevivals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(954, 490)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.btnShowPMdata)
        Me.Controls.Add(Me.btnCreateFile)
        Me.Controls.Add(Me.PP01)
        Me.Controls.Add(Me.btnPrintLetter)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtYYYYtoday)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.txtMMtoday)
        Me.Controls.Add(Me.txtDDtoday)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ShowMoneyBackRevivals"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Show Money Back Revivals"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
