<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Otherpolicylatefee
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Otherpolicylatefee))
        Me.Label6 = New System.Windows.Forms.Label
        Me.pmPLANCODE = New System.Windows.Forms.ComboBox
        Me.CombodocMM = New System.Windows.Forms.ComboBox
        Me.CombodocYYYY = New System.Windows.Forms.ComboBox
        Me.ComboFUPyyyy = New System.Windows.Forms.ComboBox
        Me.CombofupMM = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtosPremiumAmount = New System.Windows.Forms.TextBox
        Me.ThisdayYYYY = New System.Windows.Forms.ComboBox
        Me.ThisdayDD = New System.Windows.Forms.ComboBox
        Me.txtLateFee = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ThisdayMM = New System.Windows.Forms.ComboBox
        Me.txtPremiumCount = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTotalDues = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtValidUpto = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ComboFUPdd = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboMode = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.CombodocDD = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtPremium = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtIntRate = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtPolNo = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.LB = New System.Windows.Forms.ListBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.CBNOMASTER = New System.Windows.Forms.CheckBox
        Me.FUPdate = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnCal = New System.Windows.Forms.Button
        Me.txtTotalDues2 = New System.Windows.Forms.TextBox
        Me.txtosPremiumAmount2 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPremiumCount2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtLateFee2 = New System.Windows.Forms.TextBox
        Me.btn_print = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.ThisdayYYyy2 = New System.Windows.Forms.ComboBox
        Me.ThisdayMM2 = New System.Windows.Forms.ComboBox
        Me.ThisdayDD2 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmb_ccode = New System.Windows.Forms.ComboBox
        Me.lbl_cname = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmb_policy = New System.Windows.Forms.ComboBox
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(43, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 15)
        Me.Label6.TabIndex = 256
        Me.Label6.Text = "On Date:"
        '
        'pmPLANCODE
        '
        Me.pmPLANCODE.FormattingEnabled = True
        Me.pmPLANCODE.Location = New System.Drawing.Point(34, 47)
        Me.pmPLANCODE.Name = "pmPLANCODE"
        Me.pmPLANCODE.Size = New System.Drawing.Size(97, 24)
        Me.pmPLANCODE.TabIndex = 304
        '
        'CombodocMM
        '
        Me.CombodocMM.FormattingEnabled = True
        Me.CombodocMM.Location = New System.Drawing.Point(158, 159)
        Me.CombodocMM.Name = "CombodocMM"
        Me.CombodocMM.Size = New System.Drawing.Size(54, 24)
        Me.CombodocMM.TabIndex = 241
        '
        'CombodocYYYY
        '
        Me.CombodocYYYY.FormattingEnabled = True
        Me.CombodocYYYY.Location = New System.Drawing.Point(216, 159)
        Me.CombodocYYYY.Name = "CombodocYYYY"
        Me.CombodocYYYY.Size = New System.Drawing.Size(66, 24)
        Me.CombodocYYYY.TabIndex = 242
        '
        'ComboFUPyyyy
        '
        Me.ComboFUPyyyy.FormattingEnabled = True
        Me.ComboFUPyyyy.Location = New System.Drawing.Point(218, 203)
        Me.ComboFUPyyyy.Name = "ComboFUPyyyy"
        Me.ComboFUPyyyy.Size = New System.Drawing.Size(64, 24)
        Me.ComboFUPyyyy.TabIndex = 243
        '
        'CombofupMM
        '
        Me.CombofupMM.FormattingEnabled = True
        Me.CombofupMM.Location = New System.Drawing.Point(158, 203)
        Me.CombofupMM.Name = "CombofupMM"
        Me.CombofupMM.Size = New System.Drawing.Size(54, 24)
        Me.CombofupMM.TabIndex = 244
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtosPremiumAmount)
        Me.GroupBox2.Controls.Add(Me.ThisdayYYYY)
        Me.GroupBox2.Controls.Add(Me.ThisdayDD)
        Me.GroupBox2.Controls.Add(Me.txtLateFee)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ThisdayMM)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtPremiumCount)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtTotalDues)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtValidUpto)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(12, 311)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(314, 246)
        Me.GroupBox2.TabIndex = 335
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Revival Details"
        '
        'txtosPremiumAmount
        '
        Me.txtosPremiumAmount.Location = New System.Drawing.Point(135, 108)
        Me.txtosPremiumAmount.Name = "txtosPremiumAmount"
        Me.txtosPremiumAmount.Size = New System.Drawing.Size(148, 23)
        Me.txtosPremiumAmount.TabIndex = 273
        '
        'ThisdayYYYY
        '
        Me.ThisdayYYYY.FormattingEnabled = True
        Me.ThisdayYYYY.Location = New System.Drawing.Point(223, 37)
        Me.ThisdayYYYY.Name = "ThisdayYYYY"
        Me.ThisdayYYYY.Size = New System.Drawing.Size(60, 24)
        Me.ThisdayYYYY.TabIndex = 246
        '
        'ThisdayDD
        '
        Me.ThisdayDD.FormattingEnabled = True
        Me.ThisdayDD.Location = New System.Drawing.Point(134, 37)
        Me.ThisdayDD.Name = "ThisdayDD"
        Me.ThisdayDD.Size = New System.Drawing.Size(37, 24)
        Me.ThisdayDD.TabIndex = 247
        '
        'txtLateFee
        '
        Me.txtLateFee.Location = New System.Drawing.Point(135, 145)
        Me.txtLateFee.Name = "txtLateFee"
        Me.txtLateFee.Size = New System.Drawing.Size(148, 23)
        Me.txtLateFee.TabIndex = 249
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(53, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 15)
        Me.Label3.TabIndex = 254
        Me.Label3.Text = "Int. Due"
        '
        'ThisdayMM
        '
        Me.ThisdayMM.FormattingEnabled = True
        Me.ThisdayMM.Location = New System.Drawing.Point(174, 37)
        Me.ThisdayMM.Name = "ThisdayMM"
        Me.ThisdayMM.Size = New System.Drawing.Size(45, 24)
        Me.ThisdayMM.TabIndex = 297
        '
        'txtPremiumCount
        '
        Me.txtPremiumCount.Location = New System.Drawing.Point(135, 76)
        Me.txtPremiumCount.Name = "txtPremiumCount"
        Me.txtPremiumCount.Size = New System.Drawing.Size(148, 23)
        Me.txtPremiumCount.TabIndex = 259
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(43, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 15)
        Me.Label8.TabIndex = 260
        Me.Label8.Text = "Prm Count"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(31, 109)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 15)
        Me.Label12.TabIndex = 274
        Me.Label12.Text = "Premium Amt."
        '
        'txtTotalDues
        '
        Me.txtTotalDues.Location = New System.Drawing.Point(135, 176)
        Me.txtTotalDues.Name = "txtTotalDues"
        Me.txtTotalDues.Size = New System.Drawing.Size(148, 23)
        Me.txtTotalDues.TabIndex = 280
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(35, 207)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 15)
        Me.Label19.TabIndex = 284
        Me.Label19.Text = "Valid Upto"
        '
        'txtValidUpto
        '
        Me.txtValidUpto.Location = New System.Drawing.Point(135, 206)
        Me.txtValidUpto.Name = "txtValidUpto"
        Me.txtValidUpto.Size = New System.Drawing.Size(148, 23)
        Me.txtValidUpto.TabIndex = 285
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(32, 177)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 15)
        Me.Label20.TabIndex = 286
        Me.Label20.Text = "Total Dues"
        '
        'ComboFUPdd
        '
        Me.ComboFUPdd.FormattingEnabled = True
        Me.ComboFUPdd.Location = New System.Drawing.Point(100, 203)
        Me.ComboFUPdd.Name = "ComboFUPdd"
        Me.ComboFUPdd.Size = New System.Drawing.Size(48, 24)
        Me.ComboFUPdd.TabIndex = 245
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(563, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(318, 438)
        Me.Panel1.TabIndex = 332
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(31, 207)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 15)
        Me.Label5.TabIndex = 255
        Me.Label5.Text = "F.U.P."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(63, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 15)
        Me.Label7.TabIndex = 258
        Me.Label7.Text = "Mode"
        '
        'ComboMode
        '
        Me.ComboMode.FormattingEnabled = True
        Me.ComboMode.Location = New System.Drawing.Point(34, 116)
        Me.ComboMode.Name = "ComboMode"
        Me.ComboMode.Size = New System.Drawing.Size(105, 24)
        Me.ComboMode.TabIndex = 257
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(198, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 15)
        Me.Label1.TabIndex = 252
        Me.Label1.Text = "Premium"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pmPLANCODE)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.CombodocDD)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.CombodocMM)
        Me.GroupBox1.Controls.Add(Me.CombodocYYYY)
        Me.GroupBox1.Controls.Add(Me.ComboFUPyyyy)
        Me.GroupBox1.Controls.Add(Me.CombofupMM)
        Me.GroupBox1.Controls.Add(Me.ComboFUPdd)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.ComboMode)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtPremium)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtIntRate)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(314, 293)
        Me.GroupBox1.TabIndex = 334
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Policy Details"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(61, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 15)
        Me.Label17.TabIndex = 298
        Me.Label17.Text = "Plan"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(148, 47)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(56, 23)
        Me.TextBox2.TabIndex = 302
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(155, 25)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 15)
        Me.Label22.TabIndex = 299
        Me.Label22.Text = "Term"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(222, 47)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(60, 23)
        Me.TextBox3.TabIndex = 303
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(154, 244)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(128, 26)
        Me.Button1.TabIndex = 295
        Me.Button1.Text = "Calculate"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CombodocDD
        '
        Me.CombodocDD.FormattingEnabled = True
        Me.CombodocDD.Location = New System.Drawing.Point(100, 159)
        Me.CombodocDD.Name = "CombodocDD"
        Me.CombodocDD.Size = New System.Drawing.Size(48, 24)
        Me.CombodocDD.TabIndex = 296
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(229, 28)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(33, 15)
        Me.Label25.TabIndex = 300
        Me.Label25.Text = "PPT"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(31, 162)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 15)
        Me.Label16.TabIndex = 282
        Me.Label16.Text = "D.O.C."
        '
        'txtPremium
        '
        Me.txtPremium.Location = New System.Drawing.Point(177, 116)
        Me.txtPremium.Name = "txtPremium"
        Me.txtPremium.Size = New System.Drawing.Size(105, 23)
        Me.txtPremium.TabIndex = 251
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(31, 246)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 15)
        Me.Label2.TabIndex = 253
        Me.Label2.Text = "Int. Rate"
        '
        'txtIntRate
        '
        Me.txtIntRate.Location = New System.Drawing.Point(100, 244)
        Me.txtIntRate.Name = "txtIntRate"
        Me.txtIntRate.Size = New System.Drawing.Size(48, 23)
        Me.txtIntRate.TabIndex = 248
        Me.txtIntRate.Text = "9.5"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(805, 187)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(12, 13)
        Me.Label24.TabIndex = 331
        Me.Label24.Text = "/"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(759, 192)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(12, 13)
        Me.Label23.TabIndex = 330
        Me.Label23.Text = "/"
        '
        'txtPolNo
        '
        Me.txtPolNo.Location = New System.Drawing.Point(671, 65)
        Me.txtPolNo.Name = "txtPolNo"
        Me.txtPolNo.Size = New System.Drawing.Size(128, 20)
        Me.txtPolNo.TabIndex = 329
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(668, 36)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(138, 15)
        Me.Label21.TabIndex = 328
        Me.Label21.Text = "Enter Policy Number"
        '
        'LB
        '
        Me.LB.FormattingEnabled = True
        Me.LB.Location = New System.Drawing.Point(599, 370)
        Me.LB.Name = "LB"
        Me.LB.Size = New System.Drawing.Size(159, 43)
        Me.LB.TabIndex = 327
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(718, 155)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 325
        Me.Label18.Text = "DUES"
        '
        'CBNOMASTER
        '
        Me.CBNOMASTER.AutoSize = True
        Me.CBNOMASTER.Location = New System.Drawing.Point(711, 106)
        Me.CBNOMASTER.Name = "CBNOMASTER"
        Me.CBNOMASTER.Size = New System.Drawing.Size(106, 17)
        Me.CBNOMASTER.TabIndex = 326
        Me.CBNOMASTER.Text = "No Policy Master"
        Me.CBNOMASTER.UseVisualStyleBackColor = True
        '
        'FUPdate
        '
        Me.FUPdate.Location = New System.Drawing.Point(866, 447)
        Me.FUPdate.Name = "FUPdate"
        Me.FUPdate.Size = New System.Drawing.Size(100, 20)
        Me.FUPdate.TabIndex = 333
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(636, 329)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 323
        Me.Label15.Text = "Total Dues"
        '
        'btnCal
        '
        Me.btnCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnCal.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCal.ForeColor = System.Drawing.Color.White
        Me.btnCal.Location = New System.Drawing.Point(577, 370)
        Me.btnCal.Name = "btnCal"
        Me.btnCal.Size = New System.Drawing.Size(235, 27)
        Me.btnCal.TabIndex = 306
        Me.btnCal.Text = "Calculate"
        Me.btnCal.UseVisualStyleBackColor = False
        '
        'txtTotalDues2
        '
        Me.txtTotalDues2.Location = New System.Drawing.Point(718, 327)
        Me.txtTotalDues2.Name = "txtTotalDues2"
        Me.txtTotalDues2.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalDues2.TabIndex = 324
        '
        'txtosPremiumAmount2
        '
        Me.txtosPremiumAmount2.Location = New System.Drawing.Point(718, 250)
        Me.txtosPremiumAmount2.Name = "txtosPremiumAmount2"
        Me.txtosPremiumAmount2.Size = New System.Drawing.Size(100, 20)
        Me.txtosPremiumAmount2.TabIndex = 322
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(600, 256)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 13)
        Me.Label14.TabIndex = 321
        Me.Label14.Text = "O/S Premium Amt"
        '
        'txtPremiumCount2
        '
        Me.txtPremiumCount2.Location = New System.Drawing.Point(718, 219)
        Me.txtPremiumCount2.Name = "txtPremiumCount2"
        Me.txtPremiumCount2.Size = New System.Drawing.Size(100, 20)
        Me.txtPremiumCount2.TabIndex = 320
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(639, 222)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 13)
        Me.Label13.TabIndex = 319
        Me.Label13.Text = "Prm Count"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(657, 292)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 318
        Me.Label11.Text = "Int. Due"
        '
        'txtLateFee2
        '
        Me.txtLateFee2.Location = New System.Drawing.Point(718, 286)
        Me.txtLateFee2.Name = "txtLateFee2"
        Me.txtLateFee2.Size = New System.Drawing.Size(100, 20)
        Me.txtLateFee2.TabIndex = 317
        '
        'btn_print
        '
        Me.btn_print.Location = New System.Drawing.Point(742, 353)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(75, 23)
        Me.btn_print.TabIndex = 316
        Me.btn_print.Text = "Print"
        Me.btn_print.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(642, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 315
        Me.Label10.Text = "From Date"
        '
        'ThisdayYYyy2
        '
        Me.ThisdayYYyy2.FormattingEnabled = True
        Me.ThisdayYYyy2.Location = New System.Drawing.Point(813, 184)
        Me.ThisdayYYyy2.Name = "ThisdayYYyy2"
        Me.ThisdayYYyy2.Size = New System.Drawing.Size(56, 21)
        Me.ThisdayYYyy2.TabIndex = 314
        '
        'ThisdayMM2
        '
        Me.ThisdayMM2.FormattingEnabled = True
        Me.ThisdayMM2.Location = New System.Drawing.Point(762, 187)
        Me.ThisdayMM2.Name = "ThisdayMM2"
        Me.ThisdayMM2.Size = New System.Drawing.Size(37, 21)
        Me.ThisdayMM2.TabIndex = 313
        '
        'ThisdayDD2
        '
        Me.ThisdayDD2.FormattingEnabled = True
        Me.ThisdayDD2.Location = New System.Drawing.Point(719, 187)
        Me.ThisdayDD2.Name = "ThisdayDD2"
        Me.ThisdayDD2.Size = New System.Drawing.Size(37, 21)
        Me.ThisdayDD2.TabIndex = 312
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(588, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(154, 15)
        Me.Label9.TabIndex = 311
        Me.Label9.Text = "Select Customer Name"
        '
        'cmb_ccode
        '
        Me.cmb_ccode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmb_ccode.FormattingEnabled = True
        Me.cmb_ccode.Location = New System.Drawing.Point(748, 8)
        Me.cmb_ccode.Name = "cmb_ccode"
        Me.cmb_ccode.Size = New System.Drawing.Size(125, 21)
        Me.cmb_ccode.TabIndex = 310
        '
        'lbl_cname
        '
        Me.lbl_cname.AutoSize = True
        Me.lbl_cname.Location = New System.Drawing.Point(786, -4)
        Me.lbl_cname.Name = "lbl_cname"
        Me.lbl_cname.Size = New System.Drawing.Size(0, 13)
        Me.lbl_cname.TabIndex = 309
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(592, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 15)
        Me.Label4.TabIndex = 308
        Me.Label4.Text = "Select Policy"
        '
        'cmb_policy
        '
        Me.cmb_policy.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmb_policy.FormattingEnabled = True
        Me.cmb_policy.Location = New System.Drawing.Point(748, 37)
        Me.cmb_policy.Name = "cmb_policy"
        Me.cmb_policy.Size = New System.Drawing.Size(125, 21)
        Me.cmb_policy.TabIndex = 307
        '
        'Otherpolicylatefee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RosyBrown
        Me.ClientSize = New System.Drawing.Size(343, 565)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtPolNo)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.LB)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.CBNOMASTER)
        Me.Controls.Add(Me.FUPdate)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.btnCal)
        Me.Controls.Add(Me.txtTotalDues2)
        Me.Controls.Add(Me.txtosPremiumAmount2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtPremiumCount2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtLateFee2)
        Me.Controls.Add(Me.btn_print)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ThisdayYYyy2)
        Me.Controls.Add(Me.ThisdayMM2)
        Me.Controls.Add(Me.ThisdayDD2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmb_ccode)
        Me.Controls.Add(Me.lbl_cname)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmb_policy)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Otherpolicylatefee"
        Me.Text = "Other Policy Late Fee"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pmPLANCODE As System.Windows.Forms.ComboBox
    Friend WithEvents CombodocMM As System.Windows.Forms.ComboBox
    Friend WithEvents CombodocYYYY As System.Windows.Forms.ComboBox
    Friend WithEvents ComboFUPyyyy As System.Windows.Forms.ComboBox
    Friend WithEvents CombofupMM As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosPremiumAmount As System.Windows.Forms.TextBox
    Friend WithEvents ThisdayYYYY As System.Windows.Forms.ComboBox
    Friend WithEvents ThisdayDD As System.Windows.Forms.ComboBox
    Friend WithEvents txtLateFee As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ThisdayMM As System.Windows.Forms.ComboBox
    Friend WithEvents txtPremiumCount As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDues As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtValidUpto As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboFUPdd As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CombodocDD As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPremium As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIntRate As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtPolNo As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LB As System.Windows.Forms.ListBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents CBNOMASTER As System.Windows.Forms.CheckBox
    Friend WithEvents FUPdate As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnCal As System.Windows.Forms.Button
    Friend WithEvents txtTotalDues2 As System.Windows.Forms.TextBox
    Friend WithEvents txtosPremiumAmount2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPremiumCount2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLateFee2 As System.Windows.Forms.TextBox
    Friend WithEvents btn_print As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ThisdayYYyy2 As System.Windows.Forms.ComboBox
    Friend WithEvents ThisdayMM2 As System.Windows.Forms.ComboBox
    Friend WithEvents ThisdayDD2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb_ccode As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cname As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_policy As System.Windows.Forms.ComboBox
End Class
