<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LFC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LFC))
        Me.txtpolicy = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.cmb_policy = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_cname = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboMode = New System.Windows.Forms.ComboBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.CombodocDD = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmb_ccode = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtLateFee = New System.Windows.Forms.TextBox()
        Me.ThisdayYYYY = New System.Windows.Forms.ComboBox()
        Me.ThisdayDD = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ThisdayMM = New System.Windows.Forms.ComboBox()
        Me.txtPremiumCount = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtosPremiumAmount = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTotalDues = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtValidUpto = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboFUPyyyy = New System.Windows.Forms.ComboBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CombodocMM = New System.Windows.Forms.ComboBox()
        Me.CombodocYYYY = New System.Windows.Forms.ComboBox()
        Me.CombofupMM = New System.Windows.Forms.ComboBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ComboFUPdd = New System.Windows.Forms.ComboBox()
        Me.txtIntRate = New System.Windows.Forms.TextBox()
        Me.txtPremium = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtPolNo = New System.Windows.Forms.TextBox()
        Me.FUPdate = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LB = New System.Windows.Forms.ListBox()
        Me.CBNOMASTER = New System.Windows.Forms.CheckBox()
        Me.btnCal = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTotalDues2 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtosPremiumAmount2 = New System.Windows.Forms.TextBox()
        Me.txtPremiumCount2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtLateFee2 = New System.Windows.Forms.TextBox()
        Me.btn_print = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ThisdayYYyy2 = New System.Windows.Forms.ComboBox()
        Me.ThisdayMM2 = New System.Windows.Forms.ComboBox()
        Me.ThisdayDD2 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtpolicy
        '
        Me.txtpolicy.Location = New System.Drawing.Point(390, 46)
        Me.txtpolicy.Name = "txtpolicy"
        Me.txtpolicy.Size = New System.Drawing.Size(119, 20)
        Me.txtpolicy.TabIndex = 655
        '
        'TextBox2
        '
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox2.Location = New System.Drawing.Point(146, 66)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(41, 21)
        Me.TextBox2.TabIndex = 239
        '
        'TextBox1
        '
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox1.Location = New System.Drawing.Point(82, 66)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(40, 21)
        Me.TextBox1.TabIndex = 238
        '
        'cmb_policy
        '
        Me.cmb_policy.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmb_policy.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmb_policy.FormattingEnabled = True
        Me.cmb_policy.Location = New System.Drawing.Point(915, 47)
        Me.cmb_policy.Name = "cmb_policy"
        Me.cmb_policy.Size = New System.Drawing.Size(131, 21)
        Me.cmb_policy.TabIndex = 624
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(194, 186)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 15)
        Me.Label2.TabIndex = 190
        Me.Label2.Text = "Int. Rate"
        '
        'lbl_cname
        '
        Me.lbl_cname.AutoSize = True
        Me.lbl_cname.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_cname.Location = New System.Drawing.Point(239, 4)
        Me.lbl_cname.Name = "lbl_cname"
        Me.lbl_cname.Size = New System.Drawing.Size(0, 13)
        Me.lbl_cname.TabIndex = 246
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(7, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 15)
        Me.Label5.TabIndex = 192
        Me.Label5.Text = "F.U.P."
        '
        'ComboMode
        '
        Me.ComboMode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboMode.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ComboMode.FormattingEnabled = True
        Me.ComboMode.Location = New System.Drawing.Point(84, 181)
        Me.ComboMode.Name = "ComboMode"
        Me.ComboMode.Size = New System.Drawing.Size(91, 21)
        Me.ComboMode.TabIndex = 194
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(95, 47)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(200, 20)
        Me.txtName.TabIndex = 654
        '
        'CombodocDD
        '
        Me.CombodocDD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CombodocDD.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CombodocDD.FormattingEnabled = True
        Me.CombodocDD.Location = New System.Drawing.Point(85, 106)
        Me.CombodocDD.Name = "CombodocDD"
        Me.CombodocDD.Size = New System.Drawing.Size(47, 21)
        Me.CombodocDD.TabIndex = 233
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(7, 186)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 15)
        Me.Label7.TabIndex = 195
        Me.Label7.Text = "Mode"
        '
        'cmb_ccode
        '
        Me.cmb_ccode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmb_ccode.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmb_ccode.FormattingEnabled = True
        Me.cmb_ccode.Location = New System.Drawing.Point(894, 88)
        Me.cmb_ccode.Name = "cmb_ccode"
        Me.cmb_ccode.Size = New System.Drawing.Size(125, 21)
        Me.cmb_ccode.TabIndex = 626
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label16.Location = New System.Drawing.Point(6, 112)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 15)
        Me.Label16.TabIndex = 219
        Me.Label16.Text = "D.O.C."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(283, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(67, 15)
        Me.Label28.TabIndex = 62
        Me.Label28.Text = "Policy No"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(248, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(219, 25)
        Me.Label26.TabIndex = 652
        Me.Label26.Text = "Late Fee Calculator"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtLateFee)
        Me.GroupBox2.Controls.Add(Me.ThisdayYYYY)
        Me.GroupBox2.Controls.Add(Me.ThisdayDD)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ThisdayMM)
        Me.GroupBox2.Controls.Add(Me.txtPremiumCount)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtosPremiumAmount)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtTotalDues)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtValidUpto)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox2.Location = New System.Drawing.Point(363, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(316, 253)
        Me.GroupBox2.TabIndex = 651
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Revival Details"
        '
        'txtLateFee
        '
        Me.txtLateFee.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtLateFee.Location = New System.Drawing.Point(189, 157)
        Me.txtLateFee.Name = "txtLateFee"
        Me.txtLateFee.Size = New System.Drawing.Size(117, 20)
        Me.txtLateFee.TabIndex = 186
        '
        'ThisdayYYYY
        '
        Me.ThisdayYYYY.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ThisdayYYYY.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ThisdayYYYY.FormattingEnabled = True
        Me.ThisdayYYYY.Location = New System.Drawing.Point(249, 47)
        Me.ThisdayYYYY.Name = "ThisdayYYYY"
        Me.ThisdayYYYY.Size = New System.Drawing.Size(56, 21)
        Me.ThisdayYYYY.TabIndex = 183
        '
        'ThisdayDD
        '
        Me.ThisdayDD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ThisdayDD.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ThisdayDD.FormattingEnabled = True
        Me.ThisdayDD.Location = New System.Drawing.Point(156, 47)
        Me.ThisdayDD.Name = "ThisdayDD"
        Me.ThisdayDD.Size = New System.Drawing.Size(37, 21)
        Me.ThisdayDD.TabIndex = 184
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(6, 158)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 15)
        Me.Label3.TabIndex = 191
        Me.Label3.Text = "Late Payment Charges"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(6, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 15)
        Me.Label6.TabIndex = 193
        Me.Label6.Text = "On Date:"
        '
        'ThisdayMM
        '
        Me.ThisdayMM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ThisdayMM.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ThisdayMM.FormattingEnabled = True
        Me.ThisdayMM.Location = New System.Drawing.Point(200, 47)
        Me.ThisdayMM.Name = "ThisdayMM"
        Me.ThisdayMM.Size = New System.Drawing.Size(45, 21)
        Me.ThisdayMM.TabIndex = 234
        '
        'txtPremiumCount
        '
        Me.txtPremiumCount.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtPremiumCount.Location = New System.Drawing.Point(189, 85)
        Me.txtPremiumCount.Name = "txtPremiumCount"
        Me.txtPremiumCount.Size = New System.Drawing.Size(117, 20)
        Me.txtPremiumCount.TabIndex = 196
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label8.Location = New System.Drawing.Point(6, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(155, 15)
        Me.Label8.TabIndex = 197
        Me.Label8.Text = "No Of Installments Due"
        '
        'txtosPremiumAmount
        '
        Me.txtosPremiumAmount.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtosPremiumAmount.Location = New System.Drawing.Point(189, 120)
        Me.txtosPremiumAmount.Name = "txtosPremiumAmount"
        Me.txtosPremiumAmount.Size = New System.Drawing.Size(117, 20)
        Me.txtosPremiumAmount.TabIndex = 210
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label12.Location = New System.Drawing.Point(6, 125)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(140, 15)
        Me.Label12.TabIndex = 211
        Me.Label12.Text = "Installment Premium"
        '
        'txtTotalDues
        '
        Me.txtTotalDues.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtTotalDues.Location = New System.Drawing.Point(189, 188)
        Me.txtTotalDues.Name = "txtTotalDues"
        Me.txtTotalDues.Size = New System.Drawing.Size(117, 20)
        Me.txtTotalDues.TabIndex = 217
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label19.Location = New System.Drawing.Point(6, 218)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 15)
        Me.Label19.TabIndex = 221
        Me.Label19.Text = "Valid Upto"
        '
        'txtValidUpto
        '
        Me.txtValidUpto.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtValidUpto.Location = New System.Drawing.Point(189, 217)
        Me.txtValidUpto.Name = "txtValidUpto"
        Me.txtValidUpto.Size = New System.Drawing.Size(117, 20)
        Me.txtValidUpto.TabIndex = 222
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label20.Location = New System.Drawing.Point(6, 189)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(91, 15)
        Me.Label20.TabIndex = 223
        Me.Label20.Text = "Total Amount"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Teal
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(515, 41)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.TabIndex = 621
        Me.Button2.Text = "Search"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'ComboFUPyyyy
        '
        Me.ComboFUPyyyy.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboFUPyyyy.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ComboFUPyyyy.FormattingEnabled = True
        Me.ComboFUPyyyy.Location = New System.Drawing.Point(199, 147)
        Me.ComboFUPyyyy.Name = "ComboFUPyyyy"
        Me.ComboFUPyyyy.Size = New System.Drawing.Size(56, 21)
        Me.ComboFUPyyyy.TabIndex = 180
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(365, 4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(136, 20)
        Me.TextBox5.TabIndex = 61
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(12, 7)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 15)
        Me.Label27.TabIndex = 60
        Me.Label27.Text = "Name"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.CadetBlue
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.TextBox5)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Location = New System.Drawing.Point(10, 74)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(669, 240)
        Me.Panel2.TabIndex = 653
        Me.Panel2.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(66, 3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(182, 20)
        Me.TextBox4.TabIndex = 59
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Firebrick
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(625, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(42, 27)
        Me.Button5.TabIndex = 58
        Me.Button5.Text = "X"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.Azure
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.Location = New System.Drawing.Point(8, 34)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(655, 197)
        Me.DataGridView1.TabIndex = 57
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_cname)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel1.Location = New System.Drawing.Point(591, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(428, 464)
        Me.Panel1.TabIndex = 648
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(249, 333)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(189, 32)
        Me.Button1.TabIndex = 622
        Me.Button1.Text = "Calculate"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboFUPyyyy)
        Me.GroupBox1.Controls.Add(Me.CombodocMM)
        Me.GroupBox1.Controls.Add(Me.CombodocYYYY)
        Me.GroupBox1.Controls.Add(Me.CombofupMM)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.ComboFUPdd)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.txtIntRate)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.txtPremium)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ComboMode)
        Me.GroupBox1.Controls.Add(Me.CombodocDD)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(12, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(302, 256)
        Me.GroupBox1.TabIndex = 650
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Policy Details"
        '
        'CombodocMM
        '
        Me.CombodocMM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CombodocMM.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CombodocMM.FormattingEnabled = True
        Me.CombodocMM.Location = New System.Drawing.Point(138, 106)
        Me.CombodocMM.Name = "CombodocMM"
        Me.CombodocMM.Size = New System.Drawing.Size(54, 21)
        Me.CombodocMM.TabIndex = 178
        '
        'CombodocYYYY
        '
        Me.CombodocYYYY.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CombodocYYYY.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CombodocYYYY.FormattingEnabled = True
        Me.CombodocYYYY.Location = New System.Drawing.Point(199, 106)
        Me.CombodocYYYY.Name = "CombodocYYYY"
        Me.CombodocYYYY.Size = New System.Drawing.Size(56, 21)
        Me.CombodocYYYY.TabIndex = 179
        '
        'CombofupMM
        '
        Me.CombofupMM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CombofupMM.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CombofupMM.FormattingEnabled = True
        Me.CombofupMM.Location = New System.Drawing.Point(138, 148)
        Me.CombofupMM.Name = "CombofupMM"
        Me.CombofupMM.Size = New System.Drawing.Size(54, 21)
        Me.CombofupMM.TabIndex = 181
        '
        'TextBox3
        '
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox3.Location = New System.Drawing.Point(213, 65)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(41, 21)
        Me.TextBox3.TabIndex = 240
        '
        'ComboFUPdd
        '
        Me.ComboFUPdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboFUPdd.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ComboFUPdd.FormattingEnabled = True
        Me.ComboFUPdd.Location = New System.Drawing.Point(85, 148)
        Me.ComboFUPdd.Name = "ComboFUPdd"
        Me.ComboFUPdd.Size = New System.Drawing.Size(47, 21)
        Me.ComboFUPdd.TabIndex = 182
        '
        'txtIntRate
        '
        Me.txtIntRate.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtIntRate.Location = New System.Drawing.Point(193, 219)
        Me.txtIntRate.Name = "txtIntRate"
        Me.txtIntRate.Size = New System.Drawing.Size(63, 21)
        Me.txtIntRate.TabIndex = 185
        '
        'txtPremium
        '
        Me.txtPremium.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtPremium.Location = New System.Drawing.Point(86, 219)
        Me.txtPremium.Name = "txtPremium"
        Me.txtPremium.Size = New System.Drawing.Size(91, 21)
        Me.txtPremium.TabIndex = 188
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label25.Location = New System.Drawing.Point(216, 46)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(33, 15)
        Me.Label25.TabIndex = 237
        Me.Label25.Text = "PPT"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(6, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 15)
        Me.Label1.TabIndex = 189
        Me.Label1.Text = "Premium"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label22.Location = New System.Drawing.Point(149, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 15)
        Me.Label22.TabIndex = 236
        Me.Label22.Text = "Term"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label17.Location = New System.Drawing.Point(84, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 15)
        Me.Label17.TabIndex = 235
        Me.Label17.Text = "Plan"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label24.Location = New System.Drawing.Point(833, 210)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(12, 13)
        Me.Label24.TabIndex = 647
        Me.Label24.Text = "/"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label23.Location = New System.Drawing.Point(787, 215)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(12, 13)
        Me.Label23.TabIndex = 646
        Me.Label23.Text = "/"
        '
        'txtPolNo
        '
        Me.txtPolNo.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtPolNo.Location = New System.Drawing.Point(699, 88)
        Me.txtPolNo.Name = "txtPolNo"
        Me.txtPolNo.Size = New System.Drawing.Size(128, 20)
        Me.txtPolNo.TabIndex = 645
        '
        'FUPdate
        '
        Me.FUPdate.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.FUPdate.Location = New System.Drawing.Point(894, 470)
        Me.FUPdate.Name = "FUPdate"
        Me.FUPdate.Size = New System.Drawing.Size(100, 20)
        Me.FUPdate.TabIndex = 649
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label21.Location = New System.Drawing.Point(696, 59)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(138, 15)
        Me.Label21.TabIndex = 644
        Me.Label21.Text = "Enter Policy Number"
        '
        'LB
        '
        Me.LB.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LB.FormattingEnabled = True
        Me.LB.Location = New System.Drawing.Point(627, 393)
        Me.LB.Name = "LB"
        Me.LB.Size = New System.Drawing.Size(159, 43)
        Me.LB.TabIndex = 643
        '
        'CBNOMASTER
        '
        Me.CBNOMASTER.AutoSize = True
        Me.CBNOMASTER.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CBNOMASTER.Location = New System.Drawing.Point(739, 129)
        Me.CBNOMASTER.Name = "CBNOMASTER"
        Me.CBNOMASTER.Size = New System.Drawing.Size(106, 17)
        Me.CBNOMASTER.TabIndex = 642
        Me.CBNOMASTER.Text = "No Policy Master"
        Me.CBNOMASTER.UseVisualStyleBackColor = True
        '
        'btnCal
        '
        Me.btnCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnCal.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCal.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnCal.Location = New System.Drawing.Point(605, 393)
        Me.btnCal.Name = "btnCal"
        Me.btnCal.Size = New System.Drawing.Size(235, 27)
        Me.btnCal.TabIndex = 623
        Me.btnCal.Text = "Calculate"
        Me.btnCal.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label18.Location = New System.Drawing.Point(746, 178)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 641
        Me.Label18.Text = "DUES"
        '
        'txtTotalDues2
        '
        Me.txtTotalDues2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtTotalDues2.Location = New System.Drawing.Point(746, 350)
        Me.txtTotalDues2.Name = "txtTotalDues2"
        Me.txtTotalDues2.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalDues2.TabIndex = 640
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label14.Location = New System.Drawing.Point(628, 279)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 13)
        Me.Label14.TabIndex = 637
        Me.Label14.Text = "O/S Premium Amt"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label15.Location = New System.Drawing.Point(664, 352)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 639
        Me.Label15.Text = "Total Dues"
        '
        'txtosPremiumAmount2
        '
        Me.txtosPremiumAmount2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtosPremiumAmount2.Location = New System.Drawing.Point(746, 273)
        Me.txtosPremiumAmount2.Name = "txtosPremiumAmount2"
        Me.txtosPremiumAmount2.Size = New System.Drawing.Size(100, 20)
        Me.txtosPremiumAmount2.TabIndex = 638
        '
        'txtPremiumCount2
        '
        Me.txtPremiumCount2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtPremiumCount2.Location = New System.Drawing.Point(746, 242)
        Me.txtPremiumCount2.Name = "txtPremiumCount2"
        Me.txtPremiumCount2.Size = New System.Drawing.Size(100, 20)
        Me.txtPremiumCount2.TabIndex = 636
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label13.Location = New System.Drawing.Point(667, 245)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 13)
        Me.Label13.TabIndex = 635
        Me.Label13.Text = "Prm Count"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label11.Location = New System.Drawing.Point(685, 315)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 634
        Me.Label11.Text = "Int. Due"
        '
        'txtLateFee2
        '
        Me.txtLateFee2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtLateFee2.Location = New System.Drawing.Point(746, 309)
        Me.txtLateFee2.Name = "txtLateFee2"
        Me.txtLateFee2.Size = New System.Drawing.Size(100, 20)
        Me.txtLateFee2.TabIndex = 633
        '
        'btn_print
        '
        Me.btn_print.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_print.Location = New System.Drawing.Point(770, 376)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(75, 23)
        Me.btn_print.TabIndex = 632
        Me.btn_print.Text = "Print"
        Me.btn_print.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(670, 215)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 631
        Me.Label10.Text = "From Date"
        '
        'ThisdayYYyy2
        '
        Me.ThisdayYYyy2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ThisdayYYyy2.FormattingEnabled = True
        Me.ThisdayYYyy2.Location = New System.Drawing.Point(841, 207)
        Me.ThisdayYYyy2.Name = "ThisdayYYyy2"
        Me.ThisdayYYyy2.Size = New System.Drawing.Size(56, 21)
        Me.ThisdayYYyy2.TabIndex = 630
        '
        'ThisdayMM2
        '
        Me.ThisdayMM2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ThisdayMM2.FormattingEnabled = True
        Me.ThisdayMM2.Location = New System.Drawing.Point(790, 210)
        Me.ThisdayMM2.Name = "ThisdayMM2"
        Me.ThisdayMM2.Size = New System.Drawing.Size(37, 21)
        Me.ThisdayMM2.TabIndex = 629
        '
        'ThisdayDD2
        '
        Me.ThisdayDD2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ThisdayDD2.FormattingEnabled = True
        Me.ThisdayDD2.Location = New System.Drawing.Point(747, 210)
        Me.ThisdayDD2.Name = "ThisdayDD2"
        Me.ThisdayDD2.Size = New System.Drawing.Size(37, 21)
        Me.ThisdayDD2.TabIndex = 628
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label9.Location = New System.Drawing.Point(26, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 15)
        Me.Label9.TabIndex = 627
        Me.Label9.Text = " Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(308, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 15)
        Me.Label4.TabIndex = 625
        Me.Label4.Text = " Policy No."
        '
        'LFC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(689, 378)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtpolicy)
        Me.Controls.Add(Me.cmb_policy)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cmb_ccode)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtPolNo)
        Me.Controls.Add(Me.FUPdate)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.LB)
        Me.Controls.Add(Me.CBNOMASTER)
        Me.Controls.Add(Me.btnCal)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtTotalDues2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtosPremiumAmount2)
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
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "LFC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LFC"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtpolicy As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cmb_policy As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_cname As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboMode As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents CombodocDD As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmb_ccode As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLateFee As System.Windows.Forms.TextBox
    Friend WithEvents ThisdayYYYY As System.Windows.Forms.ComboBox
    Friend WithEvents ThisdayDD As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ThisdayMM As System.Windows.Forms.ComboBox
    Friend WithEvents txtPremiumCount As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtosPremiumAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDues As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtValidUpto As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ComboFUPyyyy As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CombodocMM As System.Windows.Forms.ComboBox
    Friend WithEvents CombodocYYYY As System.Windows.Forms.ComboBox
    Friend WithEvents CombofupMM As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboFUPdd As System.Windows.Forms.ComboBox
    Friend WithEvents txtIntRate As System.Windows.Forms.TextBox
    Friend WithEvents txtPremium As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtPolNo As System.Windows.Forms.TextBox
    Friend WithEvents FUPdate As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LB As System.Windows.Forms.ListBox
    Friend WithEvents CBNOMASTER As System.Windows.Forms.CheckBox
    Friend WithEvents btnCal As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDues2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtosPremiumAmount2 As System.Windows.Forms.TextBox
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
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
