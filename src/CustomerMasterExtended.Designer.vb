<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerMasterExtended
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
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtCMs = New System.Windows.Forms.TextBox()
        Me.txtInches = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtremarks = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtVisionReye = New System.Windows.Forms.TextBox()
        Me.txtvisionLEye = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtabdomen = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtChestAfterInhale = New System.Windows.Forms.TextBox()
        Me.txtChestAfterEx = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTeethCount = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPulseRate = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBloodPressure = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBloodGroup = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboNameTitle = New System.Windows.Forms.ComboBox()
        Me.txtFamilyCode = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblFamCode = New System.Windows.Forms.Label()
        Me.lblNameTitle = New System.Windows.Forms.Label()
        Me.txtCustomerCode = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtPlaceBirth = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtFname = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtOccuption = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtDesignation = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtIncome = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtemployer = New System.Windows.Forms.TextBox()
        Me.txtLenService = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtEduQual = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtweight = New System.Windows.Forms.TextBox()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtmark = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.btnShowFamilyHistory = New System.Windows.Forms.Button()
        Me.DTPDOB = New System.Windows.Forms.DateTimePicker()
        Me.txtMedExamDate = New System.Windows.Forms.DateTimePicker()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.LightCoral
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Location = New System.Drawing.Point(280, 416)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(84, 32)
        Me.btnDelete.TabIndex = 135
        Me.btnDelete.Text = "Remove"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(103, 409)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(26, 13)
        Me.Label29.TabIndex = 134
        Me.Label29.Text = "cms"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 409)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(39, 13)
        Me.Label28.TabIndex = 133
        Me.Label28.Text = "Inches"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(57, 429)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(33, 19)
        Me.Button1.TabIndex = 132
        Me.Button1.Text = "="
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtCMs
        '
        Me.txtCMs.Location = New System.Drawing.Point(98, 428)
        Me.txtCMs.Name = "txtCMs"
        Me.txtCMs.Size = New System.Drawing.Size(41, 20)
        Me.txtCMs.TabIndex = 131
        '
        'txtInches
        '
        Me.txtInches.Location = New System.Drawing.Point(8, 428)
        Me.txtInches.Name = "txtInches"
        Me.txtInches.Size = New System.Drawing.Size(41, 20)
        Me.txtInches.TabIndex = 130
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(688, 231)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(30, 13)
        Me.Label27.TabIndex = 128
        Me.Label27.Text = "Date"
        '
        'txtremarks
        '
        Me.txtremarks.Location = New System.Drawing.Point(94, 233)
        Me.txtremarks.Name = "txtremarks"
        Me.txtremarks.Size = New System.Drawing.Size(573, 20)
        Me.txtremarks.TabIndex = 127
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(34, 236)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 126
        Me.Label13.Text = "Remarks"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(625, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 125
        Me.Label12.Text = "Right Eye Vision"
        '
        'txtVisionReye
        '
        Me.txtVisionReye.Location = New System.Drawing.Point(727, 197)
        Me.txtVisionReye.Name = "txtVisionReye"
        Me.txtVisionReye.Size = New System.Drawing.Size(73, 20)
        Me.txtVisionReye.TabIndex = 124
        '
        'txtvisionLEye
        '
        Me.txtvisionLEye.Location = New System.Drawing.Point(459, 205)
        Me.txtvisionLEye.Name = "txtvisionLEye"
        Me.txtvisionLEye.Size = New System.Drawing.Size(73, 20)
        Me.txtvisionLEye.TabIndex = 123
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(360, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 13)
        Me.Label11.TabIndex = 122
        Me.Label11.Text = "Left Eye Vision"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(30, 209)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 13)
        Me.Label10.TabIndex = 121
        Me.Label10.Text = "Abdomen"
        '
        'txtabdomen
        '
        Me.txtabdomen.Location = New System.Drawing.Point(94, 207)
        Me.txtabdomen.Name = "txtabdomen"
        Me.txtabdomen.Size = New System.Drawing.Size(48, 20)
        Me.txtabdomen.TabIndex = 120
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(144, 209)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 119
        Me.Label9.Text = "Centimeters"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(776, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 118
        Me.Label8.Text = "Centimeters"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(508, 181)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 117
        Me.Label5.Text = "Centimeters"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(588, 172)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 13)
        Me.Label7.TabIndex = 116
        Me.Label7.Text = "Chest(after Inhalation)"
        '
        'txtChestAfterInhale
        '
        Me.txtChestAfterInhale.Location = New System.Drawing.Point(726, 168)
        Me.txtChestAfterInhale.Name = "txtChestAfterInhale"
        Me.txtChestAfterInhale.Size = New System.Drawing.Size(48, 20)
        Me.txtChestAfterInhale.TabIndex = 115
        '
        'txtChestAfterEx
        '
        Me.txtChestAfterEx.Location = New System.Drawing.Point(459, 177)
        Me.txtChestAfterEx.Name = "txtChestAfterEx"
        Me.txtChestAfterEx.Size = New System.Drawing.Size(48, 20)
        Me.txtChestAfterEx.TabIndex = 114
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(321, 181)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 13)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "Chest(after Exhalation)"
        '
        'txtTeethCount
        '
        Me.txtTeethCount.Location = New System.Drawing.Point(93, 175)
        Me.txtTeethCount.Name = "txtTeethCount"
        Me.txtTeethCount.Size = New System.Drawing.Size(41, 20)
        Me.txtTeethCount.TabIndex = 112
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "Teeth Count"
        '
        'txtPulseRate
        '
        Me.txtPulseRate.Location = New System.Drawing.Point(726, 138)
        Me.txtPulseRate.Name = "txtPulseRate"
        Me.txtPulseRate.Size = New System.Drawing.Size(116, 20)
        Me.txtPulseRate.TabIndex = 110
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(654, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Pulse Rate"
        '
        'txtBloodPressure
        '
        Me.txtBloodPressure.Location = New System.Drawing.Point(459, 148)
        Me.txtBloodPressure.Name = "txtBloodPressure"
        Me.txtBloodPressure.Size = New System.Drawing.Size(116, 20)
        Me.txtBloodPressure.TabIndex = 108
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(356, 151)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "Blood Pressure"
        '
        'txtBloodGroup
        '
        Me.txtBloodGroup.Location = New System.Drawing.Point(93, 145)
        Me.txtBloodGroup.Name = "txtBloodGroup"
        Me.txtBloodGroup.Size = New System.Drawing.Size(181, 20)
        Me.txtBloodGroup.TabIndex = 106
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 145)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = "Blood Group"
        '
        'ComboNameTitle
        '
        Me.ComboNameTitle.FormattingEnabled = True
        Me.ComboNameTitle.Location = New System.Drawing.Point(93, 35)
        Me.ComboNameTitle.Name = "ComboNameTitle"
        Me.ComboNameTitle.Size = New System.Drawing.Size(59, 21)
        Me.ComboNameTitle.TabIndex = 104
        '
        'txtFamilyCode
        '
        Me.txtFamilyCode.Location = New System.Drawing.Point(93, 9)
        Me.txtFamilyCode.Name = "txtFamilyCode"
        Me.txtFamilyCode.Size = New System.Drawing.Size(86, 20)
        Me.txtFamilyCode.TabIndex = 103
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(158, 35)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(178, 20)
        Me.txtName.TabIndex = 102
        '
        'lblFamCode
        '
        Me.lblFamCode.AutoSize = True
        Me.lblFamCode.Location = New System.Drawing.Point(18, 11)
        Me.lblFamCode.Name = "lblFamCode"
        Me.lblFamCode.Size = New System.Drawing.Size(64, 13)
        Me.lblFamCode.TabIndex = 101
        Me.lblFamCode.Text = "Family Code"
        '
        'lblNameTitle
        '
        Me.lblNameTitle.AutoSize = True
        Me.lblNameTitle.Location = New System.Drawing.Point(52, 38)
        Me.lblNameTitle.Name = "lblNameTitle"
        Me.lblNameTitle.Size = New System.Drawing.Size(35, 13)
        Me.lblNameTitle.TabIndex = 100
        Me.lblNameTitle.Text = "Name"
        '
        'txtCustomerCode
        '
        Me.txtCustomerCode.Location = New System.Drawing.Point(459, 9)
        Me.txtCustomerCode.Name = "txtCustomerCode"
        Me.txtCustomerCode.Size = New System.Drawing.Size(73, 20)
        Me.txtCustomerCode.TabIndex = 99
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(362, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 98
        Me.Label15.Text = "Customer Code"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(380, 41)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 13)
        Me.Label14.TabIndex = 97
        Me.Label14.Text = "Date Of Birth"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Customer Code"
        Me.Column3.Name = "Column3"
        '
        'Column9
        '
        Me.Column9.HeaderText = "Weight"
        Me.Column9.Name = "Column9"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Name"
        Me.Column4.Name = "Column4"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Family Code"
        Me.Column2.Name = "Column2"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Occupation"
        Me.Column5.Name = "Column5"
        '
        'Column8
        '
        Me.Column8.HeaderText = "Height"
        Me.Column8.Name = "Column8"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Designation"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Employer"
        Me.Column7.Name = "Column7"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightCoral
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(190, 416)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(84, 32)
        Me.btnSave.TabIndex = 95
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'txtPlaceBirth
        '
        Me.txtPlaceBirth.Location = New System.Drawing.Point(726, 9)
        Me.txtPlaceBirth.Name = "txtPlaceBirth"
        Me.txtPlaceBirth.Size = New System.Drawing.Size(116, 20)
        Me.txtPlaceBirth.TabIndex = 94
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(640, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 93
        Me.Label16.Text = "Place of Birth"
        '
        'txtFname
        '
        Me.txtFname.Location = New System.Drawing.Point(726, 35)
        Me.txtFname.Name = "txtFname"
        Me.txtFname.Size = New System.Drawing.Size(116, 20)
        Me.txtFname.TabIndex = 92
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(634, 38)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 13)
        Me.Label17.TabIndex = 91
        Me.Label17.Text = "Father's Name"
        '
        'Column10
        '
        Me.Column10.HeaderText = "Blood Group"
        Me.Column10.Name = "Column10"
        '
        'TxtOccuption
        '
        Me.TxtOccuption.Location = New System.Drawing.Point(93, 65)
        Me.TxtOccuption.Name = "TxtOccuption"
        Me.TxtOccuption.Size = New System.Drawing.Size(243, 20)
        Me.TxtOccuption.TabIndex = 90
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(23, 68)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 13)
        Me.Label18.TabIndex = 89
        Me.Label18.Text = "Occupation"
        '
        'TxtDesignation
        '
        Me.TxtDesignation.Location = New System.Drawing.Point(459, 67)
        Me.TxtDesignation.Name = "TxtDesignation"
        Me.TxtDesignation.Size = New System.Drawing.Size(116, 20)
        Me.TxtDesignation.TabIndex = 88
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(381, 68)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 13)
        Me.Label19.TabIndex = 87
        Me.Label19.Text = "Designation"
        '
        'TxtIncome
        '
        Me.TxtIncome.Location = New System.Drawing.Point(726, 63)
        Me.TxtIncome.Name = "TxtIncome"
        Me.TxtIncome.Size = New System.Drawing.Size(116, 20)
        Me.TxtIncome.TabIndex = 86
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(629, 66)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 13)
        Me.Label20.TabIndex = 85
        Me.Label20.Text = "Annual Income"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(32, 93)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 84
        Me.Label21.Text = "Employer"
        '
        'txtemployer
        '
        Me.txtemployer.Location = New System.Drawing.Point(93, 91)
        Me.txtemployer.Name = "txtemployer"
        Me.txtemployer.Size = New System.Drawing.Size(243, 20)
        Me.txtemployer.TabIndex = 83
        '
        'txtLenService
        '
        Me.txtLenService.Location = New System.Drawing.Point(459, 93)
        Me.txtLenService.Name = "txtLenService"
        Me.txtLenService.Size = New System.Drawing.Size(48, 20)
        Me.txtLenService.TabIndex = 82
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(348, 95)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(93, 13)
        Me.Label22.TabIndex = 81
        Me.Label22.Text = "Length Of Service"
        '
        'txtEduQual
        '
        Me.txtEduQual.Location = New System.Drawing.Point(726, 88)
        Me.txtEduQual.Name = "txtEduQual"
        Me.txtEduQual.Size = New System.Drawing.Size(116, 20)
        Me.txtEduQual.TabIndex = 80
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(622, 92)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 13)
        Me.Label23.TabIndex = 79
        Me.Label23.Text = "Edu.Qualification"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(93, 117)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(41, 20)
        Me.txtHeight.TabIndex = 78
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(49, 119)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 13)
        Me.Label24.TabIndex = 77
        Me.Label24.Text = "Height"
        '
        'txtweight
        '
        Me.txtweight.Location = New System.Drawing.Point(459, 119)
        Me.txtweight.Name = "txtweight"
        Me.txtweight.Size = New System.Drawing.Size(48, 20)
        Me.txtweight.TabIndex = 76
        '
        'Column11
        '
        Me.Column11.HeaderText = "Blood Pressure"
        Me.Column11.Name = "Column11"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(405, 121)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 75
        Me.Label25.Text = "Weight"
        '
        'txtmark
        '
        Me.txtmark.Location = New System.Drawing.Point(726, 112)
        Me.txtmark.Name = "txtmark"
        Me.txtmark.Size = New System.Drawing.Size(116, 20)
        Me.txtmark.TabIndex = 74
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(595, 116)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(108, 13)
        Me.Label26.TabIndex = 73
        Me.Label26.Text = "Mark Of Identification"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(137, 120)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(62, 13)
        Me.Label140.TabIndex = 72
        Me.Label140.Text = "Centimeters"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(511, 123)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(20, 13)
        Me.Label41.TabIndex = 71
        Me.Label41.Text = "Kg"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(511, 97)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(34, 13)
        Me.Label42.TabIndex = 70
        Me.Label42.Text = "Years"
        '
        'D1
        '
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11})
        Me.D1.Location = New System.Drawing.Point(12, 265)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(830, 141)
        Me.D1.TabIndex = 69
        '
        'btnShowFamilyHistory
        '
        Me.btnShowFamilyHistory.Location = New System.Drawing.Point(461, 416)
        Me.btnShowFamilyHistory.Name = "btnShowFamilyHistory"
        Me.btnShowFamilyHistory.Size = New System.Drawing.Size(172, 32)
        Me.btnShowFamilyHistory.TabIndex = 68
        Me.btnShowFamilyHistory.Text = "SHOW FAMILY HEALTH"
        Me.btnShowFamilyHistory.UseVisualStyleBackColor = True
        '
        'DTPDOB
        '
        Me.DTPDOB.CustomFormat = "dd/MM/yyyy"
        Me.DTPDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDOB.Location = New System.Drawing.Point(461, 38)
        Me.DTPDOB.Name = "DTPDOB"
        Me.DTPDOB.Size = New System.Drawing.Size(109, 20)
        Me.DTPDOB.TabIndex = 136
        '
        'txtMedExamDate
        '
        Me.txtMedExamDate.CustomFormat = "dd/MM/yyyy"
        Me.txtMedExamDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtMedExamDate.Location = New System.Drawing.Point(729, 225)
        Me.txtMedExamDate.Name = "txtMedExamDate"
        Me.txtMedExamDate.Size = New System.Drawing.Size(109, 20)
        Me.txtMedExamDate.TabIndex = 137
        '
        'CustomerMasterExtended
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(877, 466)
        Me.Controls.Add(Me.txtMedExamDate)
        Me.Controls.Add(Me.DTPDOB)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtCMs)
        Me.Controls.Add(Me.txtInches)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtremarks)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtVisionReye)
        Me.Controls.Add(Me.txtvisionLEye)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtabdomen)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtChestAfterInhale)
        Me.Controls.Add(Me.txtChestAfterEx)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTeethCount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPulseRate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtBloodPressure)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtBloodGroup)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboNameTitle)
        Me.Controls.Add(Me.txtFamilyCode)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblFamCode)
        Me.Controls.Add(Me.lblNameTitle)
        Me.Controls.Add(Me.txtCustomerCode)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtPlaceBirth)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtFname)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TxtOccuption)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TxtDesignation)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TxtIncome)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtemployer)
        Me.Controls.Add(Me.txtLenService)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtEduQual)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtweight)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtmark)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label140)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.btnShowFamilyHistory)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "CustomerMasterExtended"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Master Extended"
        Me.TopMost = True
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtCMs As System.Windows.Forms.TextBox
    Friend WithEvents txtInches As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtremarks As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtVisionReye As System.Windows.Forms.TextBox
    Friend WithEvents txtvisionLEye As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtabdomen As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtChestAfterInhale As System.Windows.Forms.TextBox
    Friend WithEvents txtChestAfterEx As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTeethCount As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPulseRate As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBloodPressure As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBloodGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboNameTitle As System.Windows.Forms.ComboBox
    Friend WithEvents txtFamilyCode As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblFamCode As System.Windows.Forms.Label
    Friend WithEvents lblNameTitle As System.Windows.Forms.Label
    Friend WithEvents txtCustomerCode As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtPlaceBirth As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtFname As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtOccuption As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtDesignation As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtemployer As System.Windows.Forms.TextBox
    Friend WithEvents txtLenService As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtEduQual As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtweight As System.Windows.Forms.TextBox
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtmark As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnShowFamilyHistory As System.Windows.Forms.Button
    Friend WithEvents DTPDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtMedExamDate As System.Windows.Forms.DateTimePicker
End Class
