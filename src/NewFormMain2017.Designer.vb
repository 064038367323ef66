<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewFormMain2017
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewFormMain2017))
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.RealCode = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.CheckOne = New System.Windows.Forms.CheckBox()
        Me.CountCode = New System.Windows.Forms.TextBox()
        Me.MatCode = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PCLicenseDate = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PCDealerPass = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.oldLcDate = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PCDealer = New System.Windows.Forms.TextBox()
        Me.UserCode = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.RegCCode = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.L5 = New System.Windows.Forms.Label()
        Me.L7 = New System.Windows.Forms.Label()
        Me.L2 = New System.Windows.Forms.Label()
        Me.L6 = New System.Windows.Forms.Label()
        Me.L4 = New System.Windows.Forms.Label()
        Me.L3 = New System.Windows.Forms.Label()
        Me.L1 = New System.Windows.Forms.Label()
        Me.PCUserCode = New System.Windows.Forms.TextBox()
        Me.MsgStg = New System.Windows.Forms.Label()
        Me.PCName = New System.Windows.Forms.TextBox()
        Me.PCRegCode = New System.Windows.Forms.MaskedTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DOB = New System.Windows.Forms.DateTimePicker()
        Me.PCMobile = New System.Windows.Forms.TextBox()
        Me.PCAdd = New System.Windows.Forms.TextBox()
        Me.PCAgtDoCode = New System.Windows.Forms.TextBox()
        Me.PCBranch = New System.Windows.Forms.TextBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PCDivision = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.BtnNewReg = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(65, 175)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(133, 16)
        Me.Label15.TabIndex = 423
        Me.Label15.Text = "MatCode From PC"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(54, 205)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(146, 16)
        Me.Label14.TabIndex = 421
        Me.Label14.Text = "MatCode From Data"
        '
        'RealCode
        '
        Me.RealCode.Location = New System.Drawing.Point(194, 171)
        Me.RealCode.Name = "RealCode"
        Me.RealCode.Size = New System.Drawing.Size(100, 20)
        Me.RealCode.TabIndex = 422
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(318, 489)
        Me.Button7.Margin = New System.Windows.Forms.Padding(2)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(56, 19)
        Me.Button7.TabIndex = 518
        Me.Button7.Text = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'CountCode
        '
        Me.CountCode.Location = New System.Drawing.Point(21, 14)
        Me.CountCode.Name = "CountCode"
        Me.CountCode.Size = New System.Drawing.Size(55, 20)
        Me.CountCode.TabIndex = 420
        Me.CountCode.Text = "PC1"
        '
        'MatCode
        '
        Me.MatCode.Location = New System.Drawing.Point(194, 201)
        Me.MatCode.Name = "MatCode"
        Me.MatCode.Size = New System.Drawing.Size(100, 20)
        Me.MatCode.TabIndex = 421
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(370, 319)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(73, 69)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 517
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PCLicenseDate
        '
        Me.PCLicenseDate.Enabled = False
        Me.PCLicenseDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCLicenseDate.Location = New System.Drawing.Point(225, 256)
        Me.PCLicenseDate.Margin = New System.Windows.Forms.Padding(2)
        Me.PCLicenseDate.Name = "PCLicenseDate"
        Me.PCLicenseDate.Size = New System.Drawing.Size(130, 23)
        Me.PCLicenseDate.TabIndex = 515
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(69, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 15)
        Me.Label5.TabIndex = 514
        Me.Label5.Text = "E-Mail  :"
        '
        'txtMail
        '
        Me.txtMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMail.Location = New System.Drawing.Point(225, 155)
        Me.txtMail.MaxLength = 200
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(208, 22)
        Me.txtMail.TabIndex = 513
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(213, 286)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(2)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(15, 16)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(434, 129)
        Me.WebBrowser1.TabIndex = 511
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(69, 260)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 16)
        Me.Label3.TabIndex = 512
        Me.Label3.Text = "License Date  :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(54, 243)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 16)
        Me.Label16.TabIndex = 424
        Me.Label16.Text = "Label16"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(389, 191)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(99, 15)
        Me.Label18.TabIndex = 510
        Me.Label18.Text = "Act. Password  :"
        '
        'PCDealerPass
        '
        Me.PCDealerPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCDealerPass.Location = New System.Drawing.Point(527, 187)
        Me.PCDealerPass.MaxLength = 10
        Me.PCDealerPass.Name = "PCDealerPass"
        Me.PCDealerPass.Size = New System.Drawing.Size(119, 22)
        Me.PCDealerPass.TabIndex = 509
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(260, 541)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(116, 23)
        Me.Button5.TabIndex = 508
        Me.Button5.Text = "Delete Old Key"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'oldLcDate
        '
        Me.oldLcDate.AutoSize = True
        Me.oldLcDate.Location = New System.Drawing.Point(51, 295)
        Me.oldLcDate.Name = "oldLcDate"
        Me.oldLcDate.Size = New System.Drawing.Size(45, 13)
        Me.oldLcDate.TabIndex = 507
        Me.oldLcDate.Text = "Label18"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(69, 191)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 15)
        Me.Label13.TabIndex = 505
        Me.Label13.Text = "Dealer Code  :"
        '
        'PCDealer
        '
        Me.PCDealer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCDealer.Location = New System.Drawing.Point(225, 187)
        Me.PCDealer.MaxLength = 10
        Me.PCDealer.Name = "PCDealer"
        Me.PCDealer.Size = New System.Drawing.Size(138, 22)
        Me.PCDealer.TabIndex = 504
        '
        'UserCode
        '
        Me.UserCode.Location = New System.Drawing.Point(129, 242)
        Me.UserCode.Name = "UserCode"
        Me.UserCode.Size = New System.Drawing.Size(178, 20)
        Me.UserCode.TabIndex = 426
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(40, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 13)
        Me.Label12.TabIndex = 502
        Me.Label12.Text = "Play"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(34, 646)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 16)
        Me.Label11.TabIndex = 501
        Me.Label11.Text = "Reg. Code"
        '
        'RegCCode
        '
        Me.RegCCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegCCode.Location = New System.Drawing.Point(92, 272)
        Me.RegCCode.Mask = "#####-#####-#####-#####-#####"
        Me.RegCCode.Name = "RegCCode"
        Me.RegCCode.Size = New System.Drawing.Size(245, 22)
        Me.RegCCode.TabIndex = 421
        Me.RegCCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(69, 226)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 15)
        Me.Label10.TabIndex = 500
        Me.Label10.Text = "User Code  :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(398, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 15)
        Me.Label9.TabIndex = 499
        Me.Label9.Text = "Agency Code  :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(454, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 15)
        Me.Label8.TabIndex = 498
        Me.Label8.Text = "D.O.B.  :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(69, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 15)
        Me.Label7.TabIndex = 497
        Me.Label7.Text = "Division  :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(399, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 15)
        Me.Label6.TabIndex = 496
        Me.Label6.Text = "Branch Code  :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(69, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 15)
        Me.Label4.TabIndex = 495
        Me.Label4.Text = "Mobile No  :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(69, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 494
        Me.Label2.Text = "Address   :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(69, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 493
        Me.Label1.Text = "Name  :"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CountCode)
        Me.Panel1.Controls.Add(Me.RegCCode)
        Me.Panel1.Controls.Add(Me.UserCode)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.RealCode)
        Me.Panel1.Controls.Add(Me.MatCode)
        Me.Panel1.Controls.Add(Me.L5)
        Me.Panel1.Controls.Add(Me.L7)
        Me.Panel1.Controls.Add(Me.oldLcDate)
        Me.Panel1.Controls.Add(Me.L2)
        Me.Panel1.Controls.Add(Me.L6)
        Me.Panel1.Controls.Add(Me.L4)
        Me.Panel1.Controls.Add(Me.L3)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.L1)
        Me.Panel1.Location = New System.Drawing.Point(897, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(340, 433)
        Me.Panel1.TabIndex = 492
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(18, 275)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(78, 16)
        Me.Label17.TabIndex = 425
        Me.Label17.Text = "Reg Code"
        '
        'L5
        '
        Me.L5.AutoSize = True
        Me.L5.Location = New System.Drawing.Point(99, 221)
        Me.L5.Name = "L5"
        Me.L5.Size = New System.Drawing.Size(19, 13)
        Me.L5.TabIndex = 485
        Me.L5.Text = "L5"
        '
        'L7
        '
        Me.L7.AutoSize = True
        Me.L7.Location = New System.Drawing.Point(99, 253)
        Me.L7.Name = "L7"
        Me.L7.Size = New System.Drawing.Size(19, 13)
        Me.L7.TabIndex = 486
        Me.L7.Text = "L7"
        '
        'L2
        '
        Me.L2.AutoSize = True
        Me.L2.Location = New System.Drawing.Point(99, 84)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(19, 13)
        Me.L2.TabIndex = 488
        Me.L2.Text = "L2"
        '
        'L6
        '
        Me.L6.AutoSize = True
        Me.L6.Location = New System.Drawing.Point(99, 184)
        Me.L6.Name = "L6"
        Me.L6.Size = New System.Drawing.Size(19, 13)
        Me.L6.TabIndex = 491
        Me.L6.Text = "L6"
        '
        'L4
        '
        Me.L4.AutoSize = True
        Me.L4.Location = New System.Drawing.Point(99, 150)
        Me.L4.Name = "L4"
        Me.L4.Size = New System.Drawing.Size(19, 13)
        Me.L4.TabIndex = 490
        Me.L4.Text = "L4"
        '
        'L3
        '
        Me.L3.AutoSize = True
        Me.L3.Location = New System.Drawing.Point(99, 114)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(19, 13)
        Me.L3.TabIndex = 489
        Me.L3.Text = "L3"
        '
        'L1
        '
        Me.L1.AutoSize = True
        Me.L1.Location = New System.Drawing.Point(99, 40)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(19, 13)
        Me.L1.TabIndex = 487
        Me.L1.Text = "L1"
        '
        'PCUserCode
        '
        Me.PCUserCode.Enabled = False
        Me.PCUserCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCUserCode.Location = New System.Drawing.Point(225, 222)
        Me.PCUserCode.MaxLength = 50
        Me.PCUserCode.Name = "PCUserCode"
        Me.PCUserCode.Size = New System.Drawing.Size(421, 22)
        Me.PCUserCode.TabIndex = 484
        Me.PCUserCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MsgStg
        '
        Me.MsgStg.AutoSize = True
        Me.MsgStg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MsgStg.Location = New System.Drawing.Point(118, 548)
        Me.MsgStg.Name = "MsgStg"
        Me.MsgStg.Size = New System.Drawing.Size(0, 16)
        Me.MsgStg.TabIndex = 506
        '
        'PCName
        '
        Me.PCName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCName.Location = New System.Drawing.Point(226, 15)
        Me.PCName.Name = "PCName"
        Me.PCName.Size = New System.Drawing.Size(420, 22)
        Me.PCName.TabIndex = 473
        '
        'PCRegCode
        '
        Me.PCRegCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCRegCode.Location = New System.Drawing.Point(140, 644)
        Me.PCRegCode.Mask = "#####-#####-#####-#####-#####"
        Me.PCRegCode.Name = "PCRegCode"
        Me.PCRegCode.Size = New System.Drawing.Size(417, 22)
        Me.PCRegCode.TabIndex = 482
        Me.PCRegCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(247, 552)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(202, 23)
        Me.Button1.TabIndex = 477
        Me.Button1.Text = "Register Now"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(222, 479)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(424, 30)
        Me.Button3.TabIndex = 479
        Me.Button3.Text = "Exit"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        '
        'DOB
        '
        Me.DOB.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DOB.CustomFormat = "dd/MM/yyyy"
        Me.DOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DOB.Location = New System.Drawing.Point(528, 155)
        Me.DOB.Name = "DOB"
        Me.DOB.Size = New System.Drawing.Size(119, 22)
        Me.DOB.TabIndex = 483
        '
        'PCMobile
        '
        Me.PCMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCMobile.Location = New System.Drawing.Point(226, 88)
        Me.PCMobile.MaxLength = 10
        Me.PCMobile.Name = "PCMobile"
        Me.PCMobile.Size = New System.Drawing.Size(157, 22)
        Me.PCMobile.TabIndex = 475
        '
        'PCAdd
        '
        Me.PCAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCAdd.Location = New System.Drawing.Point(226, 51)
        Me.PCAdd.MaxLength = 200
        Me.PCAdd.Name = "PCAdd"
        Me.PCAdd.Size = New System.Drawing.Size(420, 22)
        Me.PCAdd.TabIndex = 474
        '
        'PCAgtDoCode
        '
        Me.PCAgtDoCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCAgtDoCode.Location = New System.Drawing.Point(502, 88)
        Me.PCAgtDoCode.MaxLength = 15
        Me.PCAgtDoCode.Name = "PCAgtDoCode"
        Me.PCAgtDoCode.Size = New System.Drawing.Size(144, 22)
        Me.PCAgtDoCode.TabIndex = 476
        '
        'PCBranch
        '
        Me.PCBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCBranch.Location = New System.Drawing.Point(559, 122)
        Me.PCBranch.Name = "PCBranch"
        Me.PCBranch.Size = New System.Drawing.Size(87, 22)
        Me.PCBranch.TabIndex = 481
        '
        'Timer2
        '
        '
        'PCDivision
        '
        Me.PCDivision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PCDivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCDivision.FormattingEnabled = True
        Me.PCDivision.Items.AddRange(New Object() {"Agra", "Ahmedabad", "Ajmer", "Aligarh", "Allahabad", "Amravati ", "Amritsar", "Asansol", "Aurangabad", "Bangalore-1", "Bangalore-2", "Bardhaman", "Bareilly", "Begusarai", "Belgaum", "Berhampur", "Bhagalpur", "Bhavnagar", "Bhopal", "Bhubaneswar", "Bikaner", "Bilaspur", "Bongaigaon", "Calcutta (m)-i", "Calcutta (m)-ii", "Calcutta (Suburban)", "Chandigarh", "Chennai I", "Chennai Ii", "Coimbatore", "Cuddapah", "Cuttack", "Dehradun", "Delhi Do-i", "Delhi Do-ii", "Delhi-do-iii", "Dharwad", "Ernakulam", "Faizabad", "Gandhinagar", "Goa", "Gorakhpur", "Guwahati", "Gwalior", "Haldwani", "Hazaribagh", "Howrah", "Hyderabad", "Indore", "Jabalpur", "Jaipur I", "Jaipur-ii", "Jalandhar", "Jalpaiguri", "Jamshedpur", "Jodhpur", "Jorhat", "Kadapa", "Kanpur", "Karimnagar", "Karnal", "Kharagpur", "Kolhapur", "Kottayam", "Kozhikode", "Lucknow", "Ludhiana", "Machilipatnam", "Madurai", "Masulipatnam", "Meerut", "Mumbai Do I", "Mumbai Do-ii", "Mumbai Do-iii", "Mumbai Do-iv", "Mumbai Sss ", "Muzaffarpur", "Mysore", "Nadiad", "Nagpur", "Nanded ", "Nashik", "Nellore", "Patna-i", "Patna-ii", "Pune 1", "Pune 2", "Raichur", "Raipur", "Rajahmundry", "Rajkot", "Rohtak", "Salem", "Sambalpur", "Satara", "Satna", "Secunderabad", "Shahdol", "Shimla", "Shimoga", "Silchar", "Srinagar", "Surat", "Thane", "Thanjavur", "Thiruvananthapuram", "Thrissur", "Tirunelveli", "Trivandrum", "Udaipur", "Udupi", "Vadodara", "Varanasi", "Vellore", "Visakhapatnam", "Vizag", "Warangal", "Other"})
        Me.PCDivision.Location = New System.Drawing.Point(225, 122)
        Me.PCDivision.Name = "PCDivision"
        Me.PCDivision.Size = New System.Drawing.Size(158, 24)
        Me.PCDivision.TabIndex = 480
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.PCLicenseDate)
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.WebBrowser1)
        Me.GroupBox1.Controls.Add(Me.BtnNewReg)
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.PCDealerPass)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.PCUserCode)
        Me.GroupBox1.Controls.Add(Me.txtMail)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.PCDealer)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.PCName)
        Me.GroupBox1.Controls.Add(Me.PCBranch)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.PCAgtDoCode)
        Me.GroupBox1.Controls.Add(Me.PCMobile)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.DOB)
        Me.GroupBox1.Controls.Add(Me.PCDivision)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.PCAdd)
        Me.GroupBox1.Location = New System.Drawing.Point(-20, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(783, 609)
        Me.GroupBox1.TabIndex = 596
        Me.GroupBox1.TabStop = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(457, 438)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(190, 30)
        Me.Button8.TabIndex = 594
        Me.Button8.Text = "Trial"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'BtnNewReg
        '
        Me.BtnNewReg.BackColor = System.Drawing.Color.MediumTurquoise
        Me.BtnNewReg.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnNewReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNewReg.ForeColor = System.Drawing.Color.Black
        Me.BtnNewReg.Image = CType(resources.GetObject("BtnNewReg.Image"), System.Drawing.Image)
        Me.BtnNewReg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewReg.Location = New System.Drawing.Point(370, 250)
        Me.BtnNewReg.Name = "BtnNewReg"
        Me.BtnNewReg.Size = New System.Drawing.Size(276, 30)
        Me.BtnNewReg.TabIndex = 583
        Me.BtnNewReg.Text = "    Registration"
        Me.BtnNewReg.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(222, 438)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(201, 30)
        Me.Button9.TabIndex = 591
        Me.Button9.Text = "    Show License"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'CheckOne
        '
        Me.CheckOne.AutoSize = True
        Me.CheckOne.Checked = True
        Me.CheckOne.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckOne.Location = New System.Drawing.Point(15, 592)
        Me.CheckOne.Name = "CheckOne"
        Me.CheckOne.Size = New System.Drawing.Size(15, 14)
        Me.CheckOne.TabIndex = 598
        Me.CheckOne.UseVisualStyleBackColor = True
        Me.CheckOne.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Location = New System.Drawing.Point(15, 37)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(723, 553)
        Me.Panel2.TabIndex = 597
        '
        'NewFormMain2017
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MediumTurquoise
        Me.ClientSize = New System.Drawing.Size(756, 602)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.MsgStg)
        Me.Controls.Add(Me.PCRegCode)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.CheckOne)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.Name = "NewFormMain2017"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration Form"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents RealCode As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents CountCode As System.Windows.Forms.TextBox
    Friend WithEvents MatCode As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PCLicenseDate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PCDealerPass As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents oldLcDate As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PCDealer As System.Windows.Forms.TextBox
    Friend WithEvents UserCode As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents RegCCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PCUserCode As System.Windows.Forms.TextBox
    Friend WithEvents MsgStg As System.Windows.Forms.Label
    Friend WithEvents PCName As System.Windows.Forms.TextBox
    Friend WithEvents L5 As System.Windows.Forms.Label
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents PCRegCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents L3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents L4 As System.Windows.Forms.Label
    Friend WithEvents L6 As System.Windows.Forms.Label
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents DOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents PCMobile As System.Windows.Forms.TextBox
    Friend WithEvents PCAdd As System.Windows.Forms.TextBox
    Friend WithEvents PCAgtDoCode As System.Windows.Forms.TextBox
    Friend WithEvents PCBranch As System.Windows.Forms.TextBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents PCDivision As System.Windows.Forms.ComboBox
    Friend WithEvents L7 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnNewReg As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CheckOne As System.Windows.Forms.CheckBox
End Class
