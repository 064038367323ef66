<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewFormMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewFormMain))
        Me.UserCode = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PCName = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.oldLcDate = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.RealCode = New System.Windows.Forms.TextBox()
        Me.L3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.L6 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.RegCCode = New System.Windows.Forms.MaskedTextBox()
        Me.L5 = New System.Windows.Forms.Label()
        Me.L1 = New System.Windows.Forms.Label()
        Me.PCRegCode = New System.Windows.Forms.MaskedTextBox()
        Me.L4 = New System.Windows.Forms.Label()
        Me.L2 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PCLicenseDate = New System.Windows.Forms.DateTimePicker()
        Me.PCMobile = New System.Windows.Forms.TextBox()
        Me.PCAdd = New System.Windows.Forms.TextBox()
        Me.PCPhone = New System.Windows.Forms.TextBox()
        Me.PCStates = New System.Windows.Forms.ComboBox()
        Me.PCAgtDoCode = New System.Windows.Forms.TextBox()
        Me.PCBranch = New System.Windows.Forms.TextBox()
        Me.PCDivision = New System.Windows.Forms.ComboBox()
        Me.L7 = New System.Windows.Forms.Label()
        Me.PCDealer = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.MsgStg = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MatCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CountCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PCUserCode = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UserCode
        '
        Me.UserCode.Location = New System.Drawing.Point(173, 292)
        Me.UserCode.Margin = New System.Windows.Forms.Padding(4)
        Me.UserCode.Name = "UserCode"
        Me.UserCode.Size = New System.Drawing.Size(236, 22)
        Me.UserCode.TabIndex = 426
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(374, 231)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 20)
        Me.Label13.TabIndex = 497
        Me.Label13.Text = "Dealer Code"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(25, 332)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 20)
        Me.Label17.TabIndex = 425
        Me.Label17.Text = "Reg Code"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(73, 293)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 20)
        Me.Label16.TabIndex = 424
        Me.Label16.Text = "Label16"
        '
        'PCName
        '
        Me.PCName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCName.Location = New System.Drawing.Point(153, 14)
        Me.PCName.Margin = New System.Windows.Forms.Padding(4)
        Me.PCName.Name = "PCName"
        Me.PCName.Size = New System.Drawing.Size(559, 26)
        Me.PCName.TabIndex = 461
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(88, 209)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(163, 20)
        Me.Label15.TabIndex = 423
        Me.Label15.Text = "MatCode From PC"
        '
        'oldLcDate
        '
        Me.oldLcDate.AutoSize = True
        Me.oldLcDate.Location = New System.Drawing.Point(764, 327)
        Me.oldLcDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.oldLcDate.Name = "oldLcDate"
        Me.oldLcDate.Size = New System.Drawing.Size(59, 17)
        Me.oldLcDate.TabIndex = 499
        Me.oldLcDate.Text = "Label18"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(73, 246)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(178, 20)
        Me.Label14.TabIndex = 421
        Me.Label14.Text = "MatCode From Data"
        '
        'RealCode
        '
        Me.RealCode.Location = New System.Drawing.Point(260, 204)
        Me.RealCode.Margin = New System.Windows.Forms.Padding(4)
        Me.RealCode.Name = "RealCode"
        Me.RealCode.Size = New System.Drawing.Size(132, 22)
        Me.RealCode.TabIndex = 422
        '
        'L3
        '
        Me.L3.AutoSize = True
        Me.L3.Location = New System.Drawing.Point(828, 105)
        Me.L3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(24, 17)
        Me.L3.TabIndex = 479
        Me.L3.Text = "L3"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(232, 396)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(269, 28)
        Me.Button1.TabIndex = 467
        Me.Button1.Text = "Register Now"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'L6
        '
        Me.L6.AutoSize = True
        Me.L6.Location = New System.Drawing.Point(828, 191)
        Me.L6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L6.Name = "L6"
        Me.L6.Size = New System.Drawing.Size(24, 17)
        Me.L6.TabIndex = 481
        Me.L6.Text = "L6"
        '
        'Button2
        '
        Me.Button2.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(209, 353)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(167, 28)
        Me.Button2.TabIndex = 468
        Me.Button2.Text = "Continue Trial"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'RegCCode
        '
        Me.RegCCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegCCode.Location = New System.Drawing.Point(123, 329)
        Me.RegCCode.Margin = New System.Windows.Forms.Padding(4)
        Me.RegCCode.Mask = "#####-#####-#####-#####-#####"
        Me.RegCCode.Name = "RegCCode"
        Me.RegCCode.Size = New System.Drawing.Size(325, 26)
        Me.RegCCode.TabIndex = 421
        Me.RegCCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L5
        '
        Me.L5.AutoSize = True
        Me.L5.Location = New System.Drawing.Point(828, 236)
        Me.L5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L5.Name = "L5"
        Me.L5.Size = New System.Drawing.Size(24, 17)
        Me.L5.TabIndex = 475
        Me.L5.Text = "L5"
        '
        'L1
        '
        Me.L1.AutoSize = True
        Me.L1.Location = New System.Drawing.Point(828, 14)
        Me.L1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(24, 17)
        Me.L1.TabIndex = 477
        Me.L1.Text = "L1"
        '
        'PCRegCode
        '
        Me.PCRegCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCRegCode.Location = New System.Drawing.Point(158, 307)
        Me.PCRegCode.Margin = New System.Windows.Forms.Padding(4)
        Me.PCRegCode.Mask = "#####-#####-#####-#####-#####"
        Me.PCRegCode.Name = "PCRegCode"
        Me.PCRegCode.Size = New System.Drawing.Size(559, 26)
        Me.PCRegCode.TabIndex = 472
        Me.PCRegCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L4
        '
        Me.L4.AutoSize = True
        Me.L4.Location = New System.Drawing.Point(828, 149)
        Me.L4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L4.Name = "L4"
        Me.L4.Size = New System.Drawing.Size(24, 17)
        Me.L4.TabIndex = 480
        Me.L4.Text = "L4"
        '
        'L2
        '
        Me.L2.AutoSize = True
        Me.L2.Location = New System.Drawing.Point(828, 68)
        Me.L2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(24, 17)
        Me.L2.TabIndex = 478
        Me.L2.Text = "L2"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(542, 353)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(173, 28)
        Me.Button3.TabIndex = 469
        Me.Button3.Text = "Exit"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'PCLicenseDate
        '
        Me.PCLicenseDate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCLicenseDate.CustomFormat = "dd/MM/yyyy"
        Me.PCLicenseDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCLicenseDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.PCLicenseDate.Location = New System.Drawing.Point(501, 185)
        Me.PCLicenseDate.Margin = New System.Windows.Forms.Padding(4)
        Me.PCLicenseDate.Name = "PCLicenseDate"
        Me.PCLicenseDate.Size = New System.Drawing.Size(213, 26)
        Me.PCLicenseDate.TabIndex = 473
        '
        'PCMobile
        '
        Me.PCMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCMobile.Location = New System.Drawing.Point(500, 92)
        Me.PCMobile.Margin = New System.Windows.Forms.Padding(4)
        Me.PCMobile.MaxLength = 10
        Me.PCMobile.Name = "PCMobile"
        Me.PCMobile.Size = New System.Drawing.Size(215, 26)
        Me.PCMobile.TabIndex = 463
        '
        'PCAdd
        '
        Me.PCAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCAdd.Location = New System.Drawing.Point(153, 52)
        Me.PCAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.PCAdd.MaxLength = 200
        Me.PCAdd.Name = "PCAdd"
        Me.PCAdd.Size = New System.Drawing.Size(557, 26)
        Me.PCAdd.TabIndex = 462
        '
        'PCPhone
        '
        Me.PCPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCPhone.Location = New System.Drawing.Point(154, 140)
        Me.PCPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.PCPhone.MaxLength = 10
        Me.PCPhone.Name = "PCPhone"
        Me.PCPhone.Size = New System.Drawing.Size(215, 26)
        Me.PCPhone.TabIndex = 464
        '
        'PCStates
        '
        Me.PCStates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PCStates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCStates.FormattingEnabled = True
        Me.PCStates.Items.AddRange(New Object() {"Andaman & Nicobar", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Chhattisgarh", "Dadra and Nagar Haveli", "Daman & Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu & Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadweep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Odisha", "Puducherry", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttar Pradesh", "Uttarakhand", "West Bengal"})
        Me.PCStates.Location = New System.Drawing.Point(153, 94)
        Me.PCStates.Margin = New System.Windows.Forms.Padding(4)
        Me.PCStates.Name = "PCStates"
        Me.PCStates.Size = New System.Drawing.Size(215, 28)
        Me.PCStates.TabIndex = 465
        '
        'PCAgtDoCode
        '
        Me.PCAgtDoCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCAgtDoCode.Location = New System.Drawing.Point(156, 226)
        Me.PCAgtDoCode.Margin = New System.Windows.Forms.Padding(4)
        Me.PCAgtDoCode.MaxLength = 15
        Me.PCAgtDoCode.Name = "PCAgtDoCode"
        Me.PCAgtDoCode.Size = New System.Drawing.Size(215, 26)
        Me.PCAgtDoCode.TabIndex = 466
        '
        'PCBranch
        '
        Me.PCBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCBranch.Location = New System.Drawing.Point(500, 138)
        Me.PCBranch.Margin = New System.Windows.Forms.Padding(4)
        Me.PCBranch.Name = "PCBranch"
        Me.PCBranch.Size = New System.Drawing.Size(213, 26)
        Me.PCBranch.TabIndex = 471
        '
        'PCDivision
        '
        Me.PCDivision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PCDivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCDivision.FormattingEnabled = True
        Me.PCDivision.Items.AddRange(New Object() {"Agra", "Ahmedabad", "Ajmer", "Aligarh", "Allahabad", "Amravati ", "Amritsar", "Asansol", "Aurangabad", "Bangalore-1", "Bangalore-2", "Bardhaman", "Bareilly", "Begusarai", "Belgaum", "Berhampur", "Bhagalpur", "Bhavnagar", "Bhopal", "Bhubaneswar", "Bikaner", "Bilaspur", "Bongaigaon", "Calcutta (m)-i", "Calcutta (m)-ii", "Calcutta (Suburban)", "Chandigarh", "Chennai I", "Chennai Ii", "Coimbatore", "Cuddapah", "Cuttack", "Dehradun", "Delhi Do-i", "Delhi Do-ii", "Delhi-do-iii", "Dharwad", "Ernakulam", "Faizabad", "Gandhinagar", "Goa", "Gorakhpur", "Guwahati", "Gwalior", "Haldwani", "Hazaribagh", "Howrah", "Hyderabad", "Indore", "Jabalpur", "Jaipur I", "Jaipur-ii", "Jalandhar", "Jalpaiguri", "Jamshedpur", "Jodhpur", "Jorhat", "Kadapa", "Kanpur", "Karimnagar", "Karnal", "Kharagpur", "Kolhapur", "Kottayam", "Kozhikode", "Lucknow", "Ludhiana", "Machilipatnam", "Madurai", "Masulipatnam", "Meerut", "Mumbai Do I", "Mumbai Do-ii", "Mumbai Do-iii", "Mumbai Do-iv", "Mumbai Sss ", "Muzaffarpur", "Mysore", "Nadiad", "Nagpur", "Nanded ", "Nashik", "Nellore", "Patna-i", "Patna-ii", "Pune 1", "Pune 2", "Raichur", "Raipur", "Rajahmundry", "Rajkot", "Rohtak", "Salem", "Sambalpur", "Satara", "Satna", "Secunderabad", "Shahdol", "Shimla", "Shimoga", "Silchar", "Srinagar", "Surat", "Thane", "Thanjavur", "Thiruvananthapuram", "Thrissur", "Tirunelveli", "Trivandrum", "Udaipur", "Udupi", "Vadodara", "Varanasi", "Vellore", "Visakhapatnam", "Vizag", "Warangal"})
        Me.PCDivision.Location = New System.Drawing.Point(154, 183)
        Me.PCDivision.Margin = New System.Windows.Forms.Padding(4)
        Me.PCDivision.Name = "PCDivision"
        Me.PCDivision.Size = New System.Drawing.Size(215, 28)
        Me.PCDivision.TabIndex = 470
        '
        'L7
        '
        Me.L7.AutoSize = True
        Me.L7.Location = New System.Drawing.Point(828, 276)
        Me.L7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L7.Name = "L7"
        Me.L7.Size = New System.Drawing.Size(24, 17)
        Me.L7.TabIndex = 476
        Me.L7.Text = "L7"
        '
        'PCDealer
        '
        Me.PCDealer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCDealer.Location = New System.Drawing.Point(502, 228)
        Me.PCDealer.Margin = New System.Windows.Forms.Padding(4)
        Me.PCDealer.MaxLength = 10
        Me.PCDealer.Name = "PCDealer"
        Me.PCDealer.Size = New System.Drawing.Size(215, 26)
        Me.PCDealer.TabIndex = 496
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(18, 353)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(183, 28)
        Me.Button4.TabIndex = 495
        Me.Button4.Text = "Show User Code"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(749, 14)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 17)
        Me.Label12.TabIndex = 494
        Me.Label12.Text = "Play"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(32, 314)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 20)
        Me.Label11.TabIndex = 493
        Me.Label11.Text = "Reg. Code"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(32, 275)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 20)
        Me.Label10.TabIndex = 492
        Me.Label10.Text = "User Code"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(370, 189)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 20)
        Me.Label8.TabIndex = 490
        Me.Label8.Text = "License Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(34, 193)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 20)
        Me.Label7.TabIndex = 489
        Me.Label7.Text = "Division"
        '
        'Timer1
        '
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(34, 233)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 20)
        Me.Label9.TabIndex = 491
        Me.Label9.Text = "Agent Code"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(372, 145)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 20)
        Me.Label6.TabIndex = 488
        Me.Label6.Text = "Branch Code"
        '
        'MsgStg
        '
        Me.MsgStg.AutoSize = True
        Me.MsgStg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MsgStg.Location = New System.Drawing.Point(176, 389)
        Me.MsgStg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MsgStg.Name = "MsgStg"
        Me.MsgStg.Size = New System.Drawing.Size(0, 20)
        Me.MsgStg.TabIndex = 498
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(380, 353)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(155, 28)
        Me.Button5.TabIndex = 500
        Me.Button5.Text = "Delete Old Key"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Timer2
        '
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(37, 145)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.TabIndex = 487
        Me.Label5.Text = "Phone No"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(376, 104)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 20)
        Me.Label4.TabIndex = 486
        Me.Label4.Text = "Mobile No"
        '
        'MatCode
        '
        Me.MatCode.Location = New System.Drawing.Point(260, 241)
        Me.MatCode.Margin = New System.Windows.Forms.Padding(4)
        Me.MatCode.Name = "MatCode"
        Me.MatCode.Size = New System.Drawing.Size(132, 22)
        Me.MatCode.TabIndex = 421
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(32, 101)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 20)
        Me.Label3.TabIndex = 485
        Me.Label3.Text = "State"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(32, 53)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 20)
        Me.Label2.TabIndex = 484
        Me.Label2.Text = "Address"
        '
        'CountCode
        '
        Me.CountCode.Location = New System.Drawing.Point(29, 11)
        Me.CountCode.Margin = New System.Windows.Forms.Padding(4)
        Me.CountCode.Name = "CountCode"
        Me.CountCode.Size = New System.Drawing.Size(72, 22)
        Me.CountCode.TabIndex = 420
        Me.CountCode.Text = "PC1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(32, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 20)
        Me.Label1.TabIndex = 483
        Me.Label1.Text = "Name"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RegCCode)
        Me.Panel1.Controls.Add(Me.UserCode)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.RealCode)
        Me.Panel1.Controls.Add(Me.CountCode)
        Me.Panel1.Controls.Add(Me.MatCode)
        Me.Panel1.Location = New System.Drawing.Point(802, -6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(453, 533)
        Me.Panel1.TabIndex = 482
        '
        'PCUserCode
        '
        Me.PCUserCode.Enabled = False
        Me.PCUserCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCUserCode.Location = New System.Drawing.Point(157, 268)
        Me.PCUserCode.Margin = New System.Windows.Forms.Padding(4)
        Me.PCUserCode.MaxLength = 50
        Me.PCUserCode.Name = "PCUserCode"
        Me.PCUserCode.Size = New System.Drawing.Size(561, 26)
        Me.PCUserCode.TabIndex = 474
        Me.PCUserCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Red
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(509, 396)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(173, 28)
        Me.Button6.TabIndex = 501
        Me.Button6.Text = "Delete"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'NewFormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(729, 459)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PCName)
        Me.Controls.Add(Me.oldLcDate)
        Me.Controls.Add(Me.L3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.L6)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.L5)
        Me.Controls.Add(Me.L1)
        Me.Controls.Add(Me.PCRegCode)
        Me.Controls.Add(Me.L4)
        Me.Controls.Add(Me.L2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PCLicenseDate)
        Me.Controls.Add(Me.PCMobile)
        Me.Controls.Add(Me.PCAdd)
        Me.Controls.Add(Me.PCPhone)
        Me.Controls.Add(Me.PCStates)
        Me.Controls.Add(Me.PCAgtDoCode)
        Me.Controls.Add(Me.PCBranch)
        Me.Controls.Add(Me.PCDivision)
        Me.Controls.Add(Me.L7)
        Me.Controls.Add(Me.PCDealer)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.MsgStg)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PCUserCode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "NewFormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Basic Registration"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UserCode As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PCName As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents oldLcDate As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents RealCode As System.Windows.Forms.TextBox
    Friend WithEvents L3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents L6 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents RegCCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents L5 As System.Windows.Forms.Label
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents PCRegCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents L4 As System.Windows.Forms.Label
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PCLicenseDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents PCMobile As System.Windows.Forms.TextBox
    Friend WithEvents PCAdd As System.Windows.Forms.TextBox
    Friend WithEvents PCPhone As System.Windows.Forms.TextBox
    Friend WithEvents PCStates As System.Windows.Forms.ComboBox
    Friend WithEvents PCAgtDoCode As System.Windows.Forms.TextBox
    Friend WithEvents PCBranch As System.Windows.Forms.TextBox
    Friend WithEvents PCDivision As System.Windows.Forms.ComboBox
    Friend WithEvents L7 As System.Windows.Forms.Label
    Friend WithEvents PCDealer As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MsgStg As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MatCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CountCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PCUserCode As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
End Class
