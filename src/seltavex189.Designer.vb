Partial Class seltavex189
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(seltavex189))
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCSRNo1 = New System.Windows.Forms.TextBox()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtTSA_T = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtTACCSA_T = New System.Windows.Forms.TextBox()
        Me.txtPen1 = New System.Windows.Forms.TextBox()
        Me.txtTCIRSA_T = New System.Windows.Forms.TextBox()
        Me.txtST1 = New System.Windows.Forms.TextBox()
        Me.txtTTRSA_T = New System.Windows.Forms.TextBox()
        Me.txtTACCSA_C = New System.Windows.Forms.TextBox()
        Me.txtTCIRSA_P = New System.Windows.Forms.TextBox()
        Me.txtDOB1 = New System.Windows.Forms.DateTimePicker()
        Me.btnModifyPP = New System.Windows.Forms.Button()
        Me.txtTSA_C = New System.Windows.Forms.TextBox()
        Me.txtTTRSA_C = New System.Windows.Forms.TextBox()
        Me.txtTCIRSA_C = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTotalAP = New System.Windows.Forms.TextBox()
        Me.txtTSA_P = New System.Windows.Forms.TextBox()
        Me.txtTACCSA_P = New System.Windows.Forms.TextBox()
        Me.txtTTRSA_P = New System.Windows.Forms.TextBox()
        Me.btnGenerationPresentation = New System.Windows.Forms.Button()
        Me.btnDoModification = New System.Windows.Forms.Button()
        Me.txtTSinglePremium = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboTaxRate = New System.Windows.Forms.ComboBox()
        Me.btnShowULIP = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.btnJSWorking = New System.Windows.Forms.Button()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.D121 = New System.Windows.Forms.DataGridView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtYlyPenRate1 = New System.Windows.Forms.TextBox()
        Me.PB011 = New System.Windows.Forms.ProgressBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAge1 = New System.Windows.Forms.TextBox()
        Me.ComboTaxRate1 = New System.Windows.Forms.ComboBox()
        Me.btnSaveAndshow1 = New System.Windows.Forms.Button()
        Me.ComboPensionMode1 = New System.Windows.Forms.ComboBox()
        Me.RBJeevanSeltavexSinglePremium = New System.Windows.Forms.RadioButton()
        Me.ComboAnnuityType1 = New System.Windows.Forms.ComboBox()
        Me.RBCalPensionAmount = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnCal141 = New System.Windows.Forms.Button()
        Me.ComboNameTitle1 = New System.Windows.Forms.ComboBox()
        Me.txtDOC1 = New System.Windows.Forms.DateTimePicker()
        Me.txtSP1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GDComboAgencyCode = New System.Windows.Forms.ComboBox()
        Me.PensionView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PensionView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PicCover = New System.Windows.Forms.PictureBox()
        Me.PicPDF = New System.Windows.Forms.PictureBox()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D121, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PensionView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PensionView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(666, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 15)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Tax Rate"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(820, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(568, 532)
        Me.Panel1.TabIndex = 210
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(522, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 15)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "DOB"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(692, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 15)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Age "
        '
        'Column9
        '
        Me.Column9.HeaderText = "PSR 1"
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        Me.Column10.HeaderText = "PSR 2"
        Me.Column10.Name = "Column10"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(16, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 15)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Pension Type"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(344, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 15)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "DOC"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Base Sum Assd"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'Column8
        '
        Me.Column8.HeaderText = "Premium"
        Me.Column8.Name = "Column8"
        '
        'Column11
        '
        Me.Column11.HeaderText = "CSR NO"
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        Me.Column12.HeaderText = "Name"
        Me.Column12.Name = "Column12"
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Select"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(12, -22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 15)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "C No."
        Me.Label9.Visible = False
        '
        'txtCSRNo1
        '
        Me.txtCSRNo1.Location = New System.Drawing.Point(79, -30)
        Me.txtCSRNo1.Name = "txtCSRNo1"
        Me.txtCSRNo1.Size = New System.Drawing.Size(36, 20)
        Me.txtCSRNo1.TabIndex = 33
        Me.txtCSRNo1.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "CIR sum Assd"
        Me.Column7.Name = "Column7"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Term Sum Assd"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1029, 459)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 209
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(488, 420)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 15)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Total"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Plan Code / Terms"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Acc Sum Assd"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'txtTSA_T
        '
        Me.txtTSA_T.Location = New System.Drawing.Point(556, 417)
        Me.txtTSA_T.Name = "txtTSA_T"
        Me.txtTSA_T.Size = New System.Drawing.Size(78, 20)
        Me.txtTSA_T.TabIndex = 22
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Mode"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'txtTACCSA_T
        '
        Me.txtTACCSA_T.Location = New System.Drawing.Point(569, 416)
        Me.txtTACCSA_T.Name = "txtTACCSA_T"
        Me.txtTACCSA_T.Size = New System.Drawing.Size(78, 20)
        Me.txtTACCSA_T.TabIndex = 21
        '
        'txtPen1
        '
        Me.txtPen1.Location = New System.Drawing.Point(154, 82)
        Me.txtPen1.Name = "txtPen1"
        Me.txtPen1.Size = New System.Drawing.Size(121, 20)
        Me.txtPen1.TabIndex = 9
        '
        'txtTCIRSA_T
        '
        Me.txtTCIRSA_T.Location = New System.Drawing.Point(854, 416)
        Me.txtTCIRSA_T.Name = "txtTCIRSA_T"
        Me.txtTCIRSA_T.Size = New System.Drawing.Size(78, 20)
        Me.txtTCIRSA_T.TabIndex = 178
        '
        'txtST1
        '
        Me.txtST1.Location = New System.Drawing.Point(395, 47)
        Me.txtST1.Name = "txtST1"
        Me.txtST1.Size = New System.Drawing.Size(72, 20)
        Me.txtST1.TabIndex = 6
        '
        'txtTTRSA_T
        '
        Me.txtTTRSA_T.Location = New System.Drawing.Point(850, 416)
        Me.txtTTRSA_T.Name = "txtTTRSA_T"
        Me.txtTTRSA_T.Size = New System.Drawing.Size(78, 20)
        Me.txtTTRSA_T.TabIndex = 179
        '
        'txtTACCSA_C
        '
        Me.txtTACCSA_C.Location = New System.Drawing.Point(567, 356)
        Me.txtTACCSA_C.Name = "txtTACCSA_C"
        Me.txtTACCSA_C.Size = New System.Drawing.Size(80, 20)
        Me.txtTACCSA_C.TabIndex = 17
        '
        'txtTCIRSA_P
        '
        Me.txtTCIRSA_P.Location = New System.Drawing.Point(853, 385)
        Me.txtTCIRSA_P.Name = "txtTCIRSA_P"
        Me.txtTCIRSA_P.Size = New System.Drawing.Size(78, 20)
        Me.txtTCIRSA_P.TabIndex = 183
        '
        'txtDOB1
        '
        Me.txtDOB1.CustomFormat = "dd/MM/yyyy"
        Me.txtDOB1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDOB1.Location = New System.Drawing.Point(578, 10)
        Me.txtDOB1.Name = "txtDOB1"
        Me.txtDOB1.Size = New System.Drawing.Size(85, 20)
        Me.txtDOB1.TabIndex = 3
        '
        'btnModifyPP
        '
        Me.btnModifyPP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModifyPP.Location = New System.Drawing.Point(852, 543)
        Me.btnModifyPP.Name = "btnModifyPP"
        Me.btnModifyPP.Size = New System.Drawing.Size(75, 38)
        Me.btnModifyPP.TabIndex = 208
        Me.btnModifyPP.Text = "Button1"
        Me.btnModifyPP.UseVisualStyleBackColor = True
        '
        'txtTSA_C
        '
        Me.txtTSA_C.Location = New System.Drawing.Point(556, 357)
        Me.txtTSA_C.Name = "txtTSA_C"
        Me.txtTSA_C.Size = New System.Drawing.Size(78, 20)
        Me.txtTSA_C.TabIndex = 18
        '
        'txtTTRSA_C
        '
        Me.txtTTRSA_C.Location = New System.Drawing.Point(848, 356)
        Me.txtTTRSA_C.Name = "txtTTRSA_C"
        Me.txtTTRSA_C.Size = New System.Drawing.Size(80, 20)
        Me.txtTTRSA_C.TabIndex = 194
        '
        'txtTCIRSA_C
        '
        Me.txtTCIRSA_C.Location = New System.Drawing.Point(852, 356)
        Me.txtTCIRSA_C.Name = "txtTCIRSA_C"
        Me.txtTCIRSA_C.Size = New System.Drawing.Size(79, 20)
        Me.txtTCIRSA_C.TabIndex = 193
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(556, 338)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 15)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Base SA"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(575, 340)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 15)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Acc  SA"
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(137, 13)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(191, 20)
        Me.txtName1.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(866, 338)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 15)
        Me.Label14.TabIndex = 190
        Me.Label14.Text = "CIR SA"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Maroon
        Me.Label15.Location = New System.Drawing.Point(860, 340)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 15)
        Me.Label15.TabIndex = 189
        Me.Label15.Text = "Term SA"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(480, 360)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 15)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "CURRENT"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Maroon
        Me.Label17.Location = New System.Drawing.Point(476, 387)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 15)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "PREVIOUS"
        '
        'txtTotalAP
        '
        Me.txtTotalAP.Location = New System.Drawing.Point(942, 356)
        Me.txtTotalAP.Name = "txtTotalAP"
        Me.txtTotalAP.Size = New System.Drawing.Size(66, 20)
        Me.txtTotalAP.TabIndex = 176
        '
        'txtTSA_P
        '
        Me.txtTSA_P.Location = New System.Drawing.Point(556, 385)
        Me.txtTSA_P.Name = "txtTSA_P"
        Me.txtTSA_P.Size = New System.Drawing.Size(78, 20)
        Me.txtTSA_P.TabIndex = 19
        '
        'txtTACCSA_P
        '
        Me.txtTACCSA_P.Location = New System.Drawing.Point(568, 385)
        Me.txtTACCSA_P.Name = "txtTACCSA_P"
        Me.txtTACCSA_P.Size = New System.Drawing.Size(79, 20)
        Me.txtTACCSA_P.TabIndex = 20
        '
        'txtTTRSA_P
        '
        Me.txtTTRSA_P.Location = New System.Drawing.Point(849, 385)
        Me.txtTTRSA_P.Name = "txtTTRSA_P"
        Me.txtTTRSA_P.Size = New System.Drawing.Size(79, 20)
        Me.txtTTRSA_P.TabIndex = 184
        '
        'btnGenerationPresentation
        '
        Me.btnGenerationPresentation.BackColor = System.Drawing.Color.LightBlue
        Me.btnGenerationPresentation.BackgroundImage = CType(resources.GetObject("btnGenerationPresentation.BackgroundImage"), System.Drawing.Image)
        Me.btnGenerationPresentation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGenerationPresentation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerationPresentation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerationPresentation.ForeColor = System.Drawing.Color.Maroon
        Me.btnGenerationPresentation.Location = New System.Drawing.Point(1222, 414)
        Me.btnGenerationPresentation.Name = "btnGenerationPresentation"
        Me.btnGenerationPresentation.Size = New System.Drawing.Size(167, 31)
        Me.btnGenerationPresentation.TabIndex = 177
        Me.btnGenerationPresentation.Text = "Show  Presentation"
        Me.btnGenerationPresentation.UseVisualStyleBackColor = False
        '
        'btnDoModification
        '
        Me.btnDoModification.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDoModification.Location = New System.Drawing.Point(979, 544)
        Me.btnDoModification.Name = "btnDoModification"
        Me.btnDoModification.Size = New System.Drawing.Size(110, 37)
        Me.btnDoModification.TabIndex = 207
        Me.btnDoModification.Text = "Button1"
        Me.btnDoModification.UseVisualStyleBackColor = True
        '
        'txtTSinglePremium
        '
        Me.txtTSinglePremium.Location = New System.Drawing.Point(1030, 356)
        Me.txtTSinglePremium.Name = "txtTSinglePremium"
        Me.txtTSinglePremium.Size = New System.Drawing.Size(75, 20)
        Me.txtTSinglePremium.TabIndex = 206
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Label18.Location = New System.Drawing.Point(1027, 338)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 15)
        Me.Label18.TabIndex = 205
        Me.Label18.Text = "Single Premium"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Maroon
        Me.Label19.Location = New System.Drawing.Point(957, 389)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 15)
        Me.Label19.TabIndex = 204
        Me.Label19.Text = "Tax Slab"
        '
        'ComboTaxRate
        '
        Me.ComboTaxRate.FormattingEnabled = True
        Me.ComboTaxRate.Location = New System.Drawing.Point(942, 415)
        Me.ComboTaxRate.Name = "ComboTaxRate"
        Me.ComboTaxRate.Size = New System.Drawing.Size(67, 21)
        Me.ComboTaxRate.TabIndex = 203
        '
        'btnShowULIP
        '
        Me.btnShowULIP.BackColor = System.Drawing.Color.LightBlue
        Me.btnShowULIP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowULIP.Location = New System.Drawing.Point(1124, 544)
        Me.btnShowULIP.Name = "btnShowULIP"
        Me.btnShowULIP.Size = New System.Drawing.Size(132, 31)
        Me.btnShowULIP.TabIndex = 202
        Me.btnShowULIP.Text = "ULIP CASH FLOW"
        Me.btnShowULIP.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Maroon
        Me.Label20.Location = New System.Drawing.Point(867, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(282, 15)
        Me.Label20.TabIndex = 201
        Me.Label20.Text = "PLANS INCLUDED IN THE PRESENTATION"
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.LightBlue
        Me.btnCLOSE.BackgroundImage = CType(resources.GetObject("btnCLOSE.BackgroundImage"), System.Drawing.Image)
        Me.btnCLOSE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCLOSE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.Maroon
        Me.btnCLOSE.Location = New System.Drawing.Point(1222, 340)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(167, 31)
        Me.btnCLOSE.TabIndex = 200
        Me.btnCLOSE.Text = "Add New Plan"
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'btnJSWorking
        '
        Me.btnJSWorking.BackColor = System.Drawing.Color.LightBlue
        Me.btnJSWorking.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJSWorking.Location = New System.Drawing.Point(1262, 544)
        Me.btnJSWorking.Name = "btnJSWorking"
        Me.btnJSWorking.Size = New System.Drawing.Size(166, 31)
        Me.btnJSWorking.TabIndex = 199
        Me.btnJSWorking.Text = "JEEVAN SARAL WORKING"
        Me.btnJSWorking.UseVisualStyleBackColor = False
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.Color.LightBlue
        Me.btnDELETE.BackgroundImage = CType(resources.GetObject("btnDELETE.BackgroundImage"), System.Drawing.Image)
        Me.btnDELETE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDELETE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDELETE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDELETE.ForeColor = System.Drawing.Color.Maroon
        Me.btnDELETE.Location = New System.Drawing.Point(1222, 376)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(167, 31)
        Me.btnDELETE.TabIndex = 198
        Me.btnDELETE.Text = "Delete"
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'D1
        '
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn5, Me.Column7, Me.DataGridViewTextBoxColumn4, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.DataGridViewCheckBoxColumn1})
        Me.D1.Location = New System.Drawing.Point(820, 50)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(916, 300)
        Me.D1.TabIndex = 197
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Maroon
        Me.Label21.Location = New System.Drawing.Point(939, 338)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(93, 15)
        Me.Label21.TabIndex = 175
        Me.Label21.Text = "Ann.Premium"
        '
        'D121
        '
        Me.D121.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.D121.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        Me.D121.Location = New System.Drawing.Point(16, 167)
        Me.D121.Name = "D121"
        Me.D121.Size = New System.Drawing.Size(764, 313)
        Me.D121.TabIndex = 26
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(473, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 15)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "Pension Mode"
        '
        'txtYlyPenRate1
        '
        Me.txtYlyPenRate1.Location = New System.Drawing.Point(395, 82)
        Me.txtYlyPenRate1.Name = "txtYlyPenRate1"
        Me.txtYlyPenRate1.Size = New System.Drawing.Size(72, 20)
        Me.txtYlyPenRate1.TabIndex = 10
        '
        'PB011
        '
        Me.PB011.Location = New System.Drawing.Point(16, 145)
        Me.PB011.Name = "PB011"
        Me.PB011.Size = New System.Drawing.Size(758, 15)
        Me.PB011.TabIndex = 27
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(297, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 15)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Pension Rate"
        '
        'txtAge1
        '
        Me.txtAge1.Location = New System.Drawing.Point(731, 13)
        Me.txtAge1.Name = "txtAge1"
        Me.txtAge1.Size = New System.Drawing.Size(43, 20)
        Me.txtAge1.TabIndex = 4
        '
        'ComboTaxRate1
        '
        Me.ComboTaxRate1.FormattingEnabled = True
        Me.ComboTaxRate1.Location = New System.Drawing.Point(731, 45)
        Me.ComboTaxRate1.Name = "ComboTaxRate1"
        Me.ComboTaxRate1.Size = New System.Drawing.Size(43, 21)
        Me.ComboTaxRate1.TabIndex = 8
        '
        'btnSaveAndshow1
        '
        Me.btnSaveAndshow1.BackColor = System.Drawing.Color.Gray
        Me.btnSaveAndshow1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSaveAndshow1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAndshow1.ForeColor = System.Drawing.Color.White
        Me.btnSaveAndshow1.Location = New System.Drawing.Point(440, 486)
        Me.btnSaveAndshow1.Name = "btnSaveAndshow1"
        Me.btnSaveAndshow1.Size = New System.Drawing.Size(163, 29)
        Me.btnSaveAndshow1.TabIndex = 14
        Me.btnSaveAndshow1.Text = "Save And Show"
        Me.btnSaveAndshow1.UseVisualStyleBackColor = False
        '
        'ComboPensionMode1
        '
        Me.ComboPensionMode1.FormattingEnabled = True
        Me.ComboPensionMode1.Location = New System.Drawing.Point(578, 47)
        Me.ComboPensionMode1.Name = "ComboPensionMode1"
        Me.ComboPensionMode1.Size = New System.Drawing.Size(85, 21)
        Me.ComboPensionMode1.TabIndex = 7
        '
        'RBJeevanSeltavexSinglePremium
        '
        Me.RBJeevanSeltavexSinglePremium.AutoSize = True
        Me.RBJeevanSeltavexSinglePremium.BackColor = System.Drawing.Color.Transparent
        Me.RBJeevanSeltavexSinglePremium.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBJeevanSeltavexSinglePremium.ForeColor = System.Drawing.Color.Black
        Me.RBJeevanSeltavexSinglePremium.Location = New System.Drawing.Point(16, 46)
        Me.RBJeevanSeltavexSinglePremium.Name = "RBJeevanSeltavexSinglePremium"
        Me.RBJeevanSeltavexSinglePremium.Size = New System.Drawing.Size(132, 19)
        Me.RBJeevanSeltavexSinglePremium.TabIndex = 30
        Me.RBJeevanSeltavexSinglePremium.TabStop = True
        Me.RBJeevanSeltavexSinglePremium.Text = " Single Premium"
        Me.RBJeevanSeltavexSinglePremium.UseVisualStyleBackColor = False
        '
        'ComboAnnuityType1
        '
        Me.ComboAnnuityType1.FormattingEnabled = True
        Me.ComboAnnuityType1.Location = New System.Drawing.Point(154, 118)
        Me.ComboAnnuityType1.Name = "ComboAnnuityType1"
        Me.ComboAnnuityType1.Size = New System.Drawing.Size(620, 21)
        Me.ComboAnnuityType1.TabIndex = 12
        '
        'RBCalPensionAmount
        '
        Me.RBCalPensionAmount.AutoSize = True
        Me.RBCalPensionAmount.BackColor = System.Drawing.Color.Transparent
        Me.RBCalPensionAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBCalPensionAmount.ForeColor = System.Drawing.Color.Black
        Me.RBCalPensionAmount.Location = New System.Drawing.Point(16, 81)
        Me.RBCalPensionAmount.Name = "RBCalPensionAmount"
        Me.RBCalPensionAmount.Size = New System.Drawing.Size(129, 19)
        Me.RBCalPensionAmount.TabIndex = 29
        Me.RBCalPensionAmount.TabStop = True
        Me.RBCalPensionAmount.Text = "Pension Amount"
        Me.RBCalPensionAmount.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Location = New System.Drawing.Point(796, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(782, 495)
        Me.Panel2.TabIndex = 174
        '
        'btnCal141
        '
        Me.btnCal141.BackColor = System.Drawing.Color.Gray
        Me.btnCal141.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCal141.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCal141.ForeColor = System.Drawing.Color.White
        Me.btnCal141.Location = New System.Drawing.Point(179, 486)
        Me.btnCal141.Name = "btnCal141"
        Me.btnCal141.Size = New System.Drawing.Size(166, 29)
        Me.btnCal141.TabIndex = 13
        Me.btnCal141.Text = "Calculate"
        Me.btnCal141.UseVisualStyleBackColor = False
        '
        'ComboNameTitle1
        '
        Me.ComboNameTitle1.FormattingEnabled = True
        Me.ComboNameTitle1.Location = New System.Drawing.Point(77, 12)
        Me.ComboNameTitle1.Name = "ComboNameTitle1"
        Me.ComboNameTitle1.Size = New System.Drawing.Size(54, 21)
        Me.ComboNameTitle1.TabIndex = 0
        '
        'txtDOC1
        '
        Me.txtDOC1.CustomFormat = "dd/MM/yyyy"
        Me.txtDOC1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDOC1.Location = New System.Drawing.Point(395, 13)
        Me.txtDOC1.Name = "txtDOC1"
        Me.txtDOC1.Size = New System.Drawing.Size(85, 20)
        Me.txtDOC1.TabIndex = 2
        '
        'txtSP1
        '
        Me.txtSP1.Location = New System.Drawing.Point(154, 47)
        Me.txtSP1.Name = "txtSP1"
        Me.txtSP1.Size = New System.Drawing.Size(121, 20)
        Me.txtSP1.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(-354, 498)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 173
        Me.Label7.Text = "Label7"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(297, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(66, 15)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Serv. Tax"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Modern No. 20", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(472, 82)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 18)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "Agency Code"
        '
        'GDComboAgencyCode
        '
        Me.GDComboAgencyCode.FormattingEnabled = True
        Me.GDComboAgencyCode.Location = New System.Drawing.Point(578, 82)
        Me.GDComboAgencyCode.Margin = New System.Windows.Forms.Padding(2)
        Me.GDComboAgencyCode.Name = "GDComboAgencyCode"
        Me.GDComboAgencyCode.Size = New System.Drawing.Size(196, 21)
        Me.GDComboAgencyCode.TabIndex = 11
        '
        'PensionView2
        '
        Me.PensionView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PensionView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.PensionView2.Location = New System.Drawing.Point(813, 159)
        Me.PensionView2.Name = "PensionView2"
        Me.PensionView2.Size = New System.Drawing.Size(63, 115)
        Me.PensionView2.TabIndex = 604
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Yearly"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "H-Yearly"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Quarterly"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Monthly"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'PensionView
        '
        Me.PensionView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PensionView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15})
        Me.PensionView.Location = New System.Drawing.Point(812, 262)
        Me.PensionView.Name = "PensionView"
        Me.PensionView.Size = New System.Drawing.Size(103, 115)
        Me.PensionView.TabIndex = 603
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Pen Type"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Yearly"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "H-Yearly"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Quarterly"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Monthly"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'PicCover
        '
        Me.PicCover.Location = New System.Drawing.Point(320, 292)
        Me.PicCover.Name = "PicCover"
        Me.PicCover.Size = New System.Drawing.Size(150, 147)
        Me.PicCover.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCover.TabIndex = 605
        Me.PicCover.TabStop = False
        '
        'PicPDF
        '
        Me.PicPDF.Location = New System.Drawing.Point(491, 292)
        Me.PicPDF.Name = "PicPDF"
        Me.PicPDF.Size = New System.Drawing.Size(202, 188)
        Me.PicPDF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPDF.TabIndex = 606
        Me.PicPDF.TabStop = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Year"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 80
        '
        'Column2
        '
        Me.Column2.HeaderText = "Age"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 60
        '
        'Column3
        '
        Me.Column3.HeaderText = "Pension Type"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Single Premium Amount"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 125
        '
        'Column5
        '
        Me.Column5.HeaderText = "Yly Pension Amount"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 120
        '
        'Column6
        '
        Me.Column6.FillWeight = 150.0!
        Me.Column6.HeaderText = "Amount Payable on Death of Annuitant"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 200
        '
        'seltavex189
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(794, 530)
        Me.Controls.Add(Me.D121)
        Me.Controls.Add(Me.PicPDF)
        Me.Controls.Add(Me.PicCover)
        Me.Controls.Add(Me.PensionView2)
        Me.Controls.Add(Me.PensionView)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.GDComboAgencyCode)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtST1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtDOB1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtYlyPenRate1)
        Me.Controls.Add(Me.txtTSA_T)
        Me.Controls.Add(Me.PB011)
        Me.Controls.Add(Me.txtTACCSA_T)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTCIRSA_T)
        Me.Controls.Add(Me.txtAge1)
        Me.Controls.Add(Me.txtTTRSA_T)
        Me.Controls.Add(Me.ComboTaxRate1)
        Me.Controls.Add(Me.txtTACCSA_C)
        Me.Controls.Add(Me.btnSaveAndshow1)
        Me.Controls.Add(Me.txtTCIRSA_P)
        Me.Controls.Add(Me.ComboPensionMode1)
        Me.Controls.Add(Me.btnModifyPP)
        Me.Controls.Add(Me.RBCalPensionAmount)
        Me.Controls.Add(Me.txtTSA_C)
        Me.Controls.Add(Me.RBJeevanSeltavexSinglePremium)
        Me.Controls.Add(Me.txtTTRSA_C)
        Me.Controls.Add(Me.ComboAnnuityType1)
        Me.Controls.Add(Me.txtTCIRSA_C)
        Me.Controls.Add(Me.btnCal141)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ComboNameTitle1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtDOC1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtSP1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtName1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtPen1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTotalAP)
        Me.Controls.Add(Me.txtCSRNo1)
        Me.Controls.Add(Me.txtTSA_P)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTACCSA_P)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTTRSA_P)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnGenerationPresentation)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnDoModification)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTSinglePremium)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ComboTaxRate)
        Me.Controls.Add(Me.btnShowULIP)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.btnJSWorking)
        Me.Controls.Add(Me.btnDELETE)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "seltavex189"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Jeevan Seltavex 189"
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D121, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PensionView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PensionView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
