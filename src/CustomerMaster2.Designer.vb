<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerMaster2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomerMaster2))
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.panelFM = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.panelbtnExitn = New System.Windows.Forms.Button()
        Me.btnSrchOnName = New System.Windows.Forms.Button()
        Me.txt_fsearch = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.btnShowFamilyMaster = New System.Windows.Forms.Button()
        Me.btnShowExtendedCustMaster = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ComboNameTitle = New System.Windows.Forms.ComboBox()
        Me.txtFamilyCode = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtTelNo = New System.Windows.Forms.TextBox()
        Me.txtAdd01 = New System.Windows.Forms.TextBox()
        Me.txtColonyName = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblFamCode = New System.Windows.Forms.Label()
        Me.lblNameTitle = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblAdd01 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPinCode = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboMF = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.txtEmailId = New System.Windows.Forms.TextBox()
        Me.txtFaxNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboReligion = New System.Windows.Forms.ComboBox()
        Me.ComboMUM = New System.Windows.Forms.ComboBox()
        Me.txtCustomerCode = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dtp = New System.Windows.Forms.MaskedTextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.DTPDOB = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.panelFM.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Teal
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Location = New System.Drawing.Point(364, 398)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 25)
        Me.btnDelete.TabIndex = 79
        Me.btnDelete.Text = "Remove"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.Teal
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ForeColor = System.Drawing.Color.White
        Me.btnClear.Location = New System.Drawing.Point(249, 398)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(109, 25)
        Me.btnClear.TabIndex = 78
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'panelFM
        '
        Me.panelFM.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.panelFM.Controls.Add(Me.Label6)
        Me.panelFM.Controls.Add(Me.panelbtnExitn)
        Me.panelFM.Controls.Add(Me.btnSrchOnName)
        Me.panelFM.Controls.Add(Me.txt_fsearch)
        Me.panelFM.Controls.Add(Me.Label15)
        Me.panelFM.Controls.Add(Me.DataGridView2)
        Me.panelFM.Location = New System.Drawing.Point(40, 113)
        Me.panelFM.Name = "panelFM"
        Me.panelFM.Size = New System.Drawing.Size(724, 222)
        Me.panelFM.TabIndex = 76
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(126, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "CHOOSE FAMILY CODE"
        '
        'panelbtnExitn
        '
        Me.panelbtnExitn.BackColor = System.Drawing.Color.White
        Me.panelbtnExitn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.panelbtnExitn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelbtnExitn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.panelbtnExitn.Location = New System.Drawing.Point(688, 2)
        Me.panelbtnExitn.Name = "panelbtnExitn"
        Me.panelbtnExitn.Size = New System.Drawing.Size(29, 26)
        Me.panelbtnExitn.TabIndex = 41
        Me.panelbtnExitn.Text = "X"
        Me.panelbtnExitn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.panelbtnExitn.UseVisualStyleBackColor = False
        '
        'btnSrchOnName
        '
        Me.btnSrchOnName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSrchOnName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSrchOnName.ForeColor = System.Drawing.Color.White
        Me.btnSrchOnName.Location = New System.Drawing.Point(247, 191)
        Me.btnSrchOnName.Name = "btnSrchOnName"
        Me.btnSrchOnName.Size = New System.Drawing.Size(106, 28)
        Me.btnSrchOnName.TabIndex = 38
        Me.btnSrchOnName.Text = "Search"
        Me.btnSrchOnName.UseVisualStyleBackColor = True
        '
        'txt_fsearch
        '
        Me.txt_fsearch.Location = New System.Drawing.Point(141, 196)
        Me.txt_fsearch.Name = "txt_fsearch"
        Me.txt_fsearch.Size = New System.Drawing.Size(100, 20)
        Me.txt_fsearch.TabIndex = 39
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(22, 199)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 13)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Enter Family Name:"
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(16, 28)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(699, 162)
        Me.DataGridView2.TabIndex = 37
        '
        'btnShowFamilyMaster
        '
        Me.btnShowFamilyMaster.BackColor = System.Drawing.Color.Teal
        Me.btnShowFamilyMaster.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShowFamilyMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowFamilyMaster.ForeColor = System.Drawing.Color.White
        Me.btnShowFamilyMaster.Location = New System.Drawing.Point(486, 398)
        Me.btnShowFamilyMaster.Name = "btnShowFamilyMaster"
        Me.btnShowFamilyMaster.Size = New System.Drawing.Size(163, 25)
        Me.btnShowFamilyMaster.TabIndex = 75
        Me.btnShowFamilyMaster.Text = "SHOW FAMILY MASTERS"
        Me.btnShowFamilyMaster.UseVisualStyleBackColor = False
        '
        'btnShowExtendedCustMaster
        '
        Me.btnShowExtendedCustMaster.BackColor = System.Drawing.Color.Teal
        Me.btnShowExtendedCustMaster.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShowExtendedCustMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowExtendedCustMaster.ForeColor = System.Drawing.Color.White
        Me.btnShowExtendedCustMaster.Location = New System.Drawing.Point(891, 460)
        Me.btnShowExtendedCustMaster.Name = "btnShowExtendedCustMaster"
        Me.btnShowExtendedCustMaster.Size = New System.Drawing.Size(187, 25)
        Me.btnShowExtendedCustMaster.TabIndex = 77
        Me.btnShowExtendedCustMaster.Text = "SHOW EXT. CUST. MASTER"
        Me.btnShowExtendedCustMaster.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 209)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(830, 171)
        Me.DataGridView1.TabIndex = 74
        '
        'Column1
        '
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ComboNameTitle
        '
        Me.ComboNameTitle.FormattingEnabled = True
        Me.ComboNameTitle.Location = New System.Drawing.Point(107, 61)
        Me.ComboNameTitle.Name = "ComboNameTitle"
        Me.ComboNameTitle.Size = New System.Drawing.Size(57, 21)
        Me.ComboNameTitle.TabIndex = 73
        '
        'txtFamilyCode
        '
        Me.txtFamilyCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFamilyCode.Enabled = False
        Me.txtFamilyCode.Location = New System.Drawing.Point(106, 35)
        Me.txtFamilyCode.Name = "txtFamilyCode"
        Me.txtFamilyCode.Size = New System.Drawing.Size(86, 20)
        Me.txtFamilyCode.TabIndex = 72
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(170, 62)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(141, 20)
        Me.txtName.TabIndex = 71
        '
        'txtTelNo
        '
        Me.txtTelNo.Location = New System.Drawing.Point(459, 91)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Size = New System.Drawing.Size(148, 20)
        Me.txtTelNo.TabIndex = 70
        '
        'txtAdd01
        '
        Me.txtAdd01.Location = New System.Drawing.Point(107, 91)
        Me.txtAdd01.Name = "txtAdd01"
        Me.txtAdd01.Size = New System.Drawing.Size(204, 20)
        Me.txtAdd01.TabIndex = 69
        '
        'txtColonyName
        '
        Me.txtColonyName.Location = New System.Drawing.Point(107, 117)
        Me.txtColonyName.Name = "txtColonyName"
        Me.txtColonyName.Size = New System.Drawing.Size(204, 20)
        Me.txtColonyName.TabIndex = 68
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(107, 143)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(204, 20)
        Me.txtCity.TabIndex = 67
        '
        'lblFamCode
        '
        Me.lblFamCode.AutoSize = True
        Me.lblFamCode.Location = New System.Drawing.Point(24, 37)
        Me.lblFamCode.Name = "lblFamCode"
        Me.lblFamCode.Size = New System.Drawing.Size(64, 13)
        Me.lblFamCode.TabIndex = 66
        Me.lblFamCode.Text = "Family Code"
        '
        'lblNameTitle
        '
        Me.lblNameTitle.AutoSize = True
        Me.lblNameTitle.Location = New System.Drawing.Point(62, 64)
        Me.lblNameTitle.Name = "lblNameTitle"
        Me.lblNameTitle.Size = New System.Drawing.Size(35, 13)
        Me.lblNameTitle.TabIndex = 65
        Me.lblNameTitle.Text = "Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(406, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Tel No"
        '
        'lblAdd01
        '
        Me.lblAdd01.AutoSize = True
        Me.lblAdd01.Location = New System.Drawing.Point(43, 93)
        Me.lblAdd01.Name = "lblAdd01"
        Me.lblAdd01.Size = New System.Drawing.Size(45, 13)
        Me.lblAdd01.TabIndex = 63
        Me.lblAdd01.Text = "Address"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "Street Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(67, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 61
        Me.Label8.Text = "City"
        '
        'txtPinCode
        '
        Me.txtPinCode.Location = New System.Drawing.Point(106, 169)
        Me.txtPinCode.Name = "txtPinCode"
        Me.txtPinCode.Size = New System.Drawing.Size(116, 20)
        Me.txtPinCode.TabIndex = 60
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(39, 171)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 59
        Me.Label10.Text = "Pin Code"
        '
        'ComboMF
        '
        Me.ComboMF.FormattingEnabled = True
        Me.ComboMF.Location = New System.Drawing.Point(726, 38)
        Me.ComboMF.Name = "ComboMF"
        Me.ComboMF.Size = New System.Drawing.Size(116, 21)
        Me.ComboMF.TabIndex = 58
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(665, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "Gender"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(387, 119)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 56
        Me.Label12.Text = "Mobile No"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(395, 171)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 13)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "E Mail Id"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.Location = New System.Drawing.Point(459, 117)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(148, 20)
        Me.txtMobileNo.TabIndex = 54
        '
        'txtEmailId
        '
        Me.txtEmailId.Location = New System.Drawing.Point(459, 169)
        Me.txtEmailId.Name = "txtEmailId"
        Me.txtEmailId.Size = New System.Drawing.Size(148, 20)
        Me.txtEmailId.TabIndex = 53
        '
        'txtFaxNo
        '
        Me.txtFaxNo.Location = New System.Drawing.Point(459, 143)
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.Size = New System.Drawing.Size(148, 20)
        Me.txtFaxNo.TabIndex = 52
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(405, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Fax No"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(637, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Marital Status"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(668, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Religion"
        '
        'ComboReligion
        '
        Me.ComboReligion.FormattingEnabled = True
        Me.ComboReligion.Location = New System.Drawing.Point(726, 92)
        Me.ComboReligion.Name = "ComboReligion"
        Me.ComboReligion.Size = New System.Drawing.Size(116, 21)
        Me.ComboReligion.TabIndex = 48
        '
        'ComboMUM
        '
        Me.ComboMUM.FormattingEnabled = True
        Me.ComboMUM.Location = New System.Drawing.Point(726, 64)
        Me.ComboMUM.Name = "ComboMUM"
        Me.ComboMUM.Size = New System.Drawing.Size(116, 21)
        Me.ComboMUM.TabIndex = 47
        '
        'txtCustomerCode
        '
        Me.txtCustomerCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCustomerCode.Enabled = False
        Me.txtCustomerCode.Location = New System.Drawing.Point(459, 35)
        Me.txtCustomerCode.Name = "txtCustomerCode"
        Me.txtCustomerCode.Size = New System.Drawing.Size(73, 20)
        Me.txtCustomerCode.TabIndex = 46
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(352, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Customer Code"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(633, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Marriage Date"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(375, 67)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 13)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "Date Of Birth"
        '
        'dtp
        '
        Me.dtp.Location = New System.Drawing.Point(726, 120)
        Me.dtp.Mask = "00/00/0000"
        Me.dtp.Name = "dtp"
        Me.dtp.Size = New System.Drawing.Size(100, 20)
        Me.dtp.TabIndex = 42
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Teal
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(131, 398)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 25)
        Me.btnSave.TabIndex = 40
        Me.btnSave.Text = "SAVE"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'DTPDOB
        '
        Me.DTPDOB.Location = New System.Drawing.Point(459, 61)
        Me.DTPDOB.Name = "DTPDOB"
        Me.DTPDOB.Size = New System.Drawing.Size(111, 20)
        Me.DTPDOB.TabIndex = 80
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(344, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(191, 25)
        Me.Label16.TabIndex = 617
        Me.Label16.Text = "Customer Master"
        '
        'CustomerMaster2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(879, 483)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.DTPDOB)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.panelFM)
        Me.Controls.Add(Me.btnShowFamilyMaster)
        Me.Controls.Add(Me.btnShowExtendedCustMaster)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ComboNameTitle)
        Me.Controls.Add(Me.txtFamilyCode)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtTelNo)
        Me.Controls.Add(Me.txtAdd01)
        Me.Controls.Add(Me.txtColonyName)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblFamCode)
        Me.Controls.Add(Me.lblNameTitle)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblAdd01)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtPinCode)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ComboMF)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtMobileNo)
        Me.Controls.Add(Me.txtEmailId)
        Me.Controls.Add(Me.txtFaxNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboReligion)
        Me.Controls.Add(Me.ComboMUM)
        Me.Controls.Add(Me.txtCustomerCode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.dtp)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CustomerMaster2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.panelFM.ResumeLayout(False)
        Me.panelFM.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents panelFM As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents panelbtnExitn As System.Windows.Forms.Button
    Friend WithEvents btnSrchOnName As System.Windows.Forms.Button
    Friend WithEvents txt_fsearch As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnShowFamilyMaster As System.Windows.Forms.Button
    Friend WithEvents btnShowExtendedCustMaster As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ComboNameTitle As System.Windows.Forms.ComboBox
    Friend WithEvents txtFamilyCode As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtTelNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd01 As System.Windows.Forms.TextBox
    Friend WithEvents txtColonyName As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblFamCode As System.Windows.Forms.Label
    Friend WithEvents lblNameTitle As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblAdd01 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPinCode As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboMF As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailId As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboReligion As System.Windows.Forms.ComboBox
    Friend WithEvents ComboMUM As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustomerCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents DTPDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
