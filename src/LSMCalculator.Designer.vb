Partial Class LSMCalculator
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LSMCalculator))
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSelectedPlan = New System.Windows.Forms.TextBox()
        Me.PB1 = New System.Windows.Forms.ProgressBar()
        Me.txttoday = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnCalculateSelect = New System.Windows.Forms.Button()
        Me.ComboMode = New System.Windows.Forms.ComboBox()
        Me.ComboPolicy = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtFUP = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPolTerm = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSA = New System.Windows.Forms.TextBox()
        Me.txtPlan = New System.Windows.Forms.TextBox()
        Me.txtDOC = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPPT = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Column14 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCustomerCode = New System.Windows.Forms.TextBox()
        Me.ComboCustomer = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFamilyCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboFamily = New System.Windows.Forms.ComboBox()
        Me.ComboPolMasterPresent = New System.Windows.Forms.ComboBox()
        Me.btnCalculateALL = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(71, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 13)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "All Policies"
        '
        'txtSelectedPlan
        '
        Me.txtSelectedPlan.Location = New System.Drawing.Point(-50, 439)
        Me.txtSelectedPlan.Name = "txtSelectedPlan"
        Me.txtSelectedPlan.Size = New System.Drawing.Size(45, 20)
        Me.txtSelectedPlan.TabIndex = 58
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(223, 367)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(464, 18)
        Me.PB1.TabIndex = 57
        '
        'txttoday
        '
        Me.txttoday.Location = New System.Drawing.Point(405, 30)
        Me.txttoday.Name = "txttoday"
        Me.txttoday.Size = New System.Drawing.Size(111, 20)
        Me.txttoday.TabIndex = 56
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(304, 179)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Mode"
        '
        'btnCalculateSelect
        '
        Me.btnCalculateSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnCalculateSelect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalculateSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalculateSelect.ForeColor = System.Drawing.Color.White
        Me.btnCalculateSelect.Location = New System.Drawing.Point(326, 391)
        Me.btnCalculateSelect.Name = "btnCalculateSelect"
        Me.btnCalculateSelect.Size = New System.Drawing.Size(161, 25)
        Me.btnCalculateSelect.TabIndex = 53
        Me.btnCalculateSelect.Text = "Calculate  Single Policy"
        Me.btnCalculateSelect.UseVisualStyleBackColor = False
        '
        'ComboMode
        '
        Me.ComboMode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboMode.FormattingEnabled = True
        Me.ComboMode.Location = New System.Drawing.Point(293, 196)
        Me.ComboMode.Name = "ComboMode"
        Me.ComboMode.Size = New System.Drawing.Size(55, 21)
        Me.ComboMode.TabIndex = 54
        '
        'ComboPolicy
        '
        Me.ComboPolicy.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboPolicy.FormattingEnabled = True
        Me.ComboPolicy.Location = New System.Drawing.Point(237, 30)
        Me.ComboPolicy.Name = "ComboPolicy"
        Me.ComboPolicy.Size = New System.Drawing.Size(122, 21)
        Me.ComboPolicy.TabIndex = 52
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(608, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "F.U.P."
        '
        'txtFUP
        '
        Me.txtFUP.Location = New System.Drawing.Point(577, 196)
        Me.txtFUP.Name = "txtFUP"
        Me.txtFUP.Size = New System.Drawing.Size(99, 20)
        Me.txtFUP.TabIndex = 50
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(490, 181)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "D.O.C."
        '
        'txtPolTerm
        '
        Me.txtPolTerm.Location = New System.Drawing.Point(184, 197)
        Me.txtPolTerm.Name = "txtPolTerm"
        Me.txtPolTerm.Size = New System.Drawing.Size(45, 20)
        Me.txtPolTerm.TabIndex = 44
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(375, 180)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "S.A."
        '
        'txtSA
        '
        Me.txtSA.Location = New System.Drawing.Point(354, 197)
        Me.txtSA.Name = "txtSA"
        Me.txtSA.Size = New System.Drawing.Size(100, 20)
        Me.txtSA.TabIndex = 42
        '
        'txtPlan
        '
        Me.txtPlan.Location = New System.Drawing.Point(128, 197)
        Me.txtPlan.Name = "txtPlan"
        Me.txtPlan.Size = New System.Drawing.Size(45, 20)
        Me.txtPlan.TabIndex = 41
        '
        'txtDOC
        '
        Me.txtDOC.Location = New System.Drawing.Point(466, 197)
        Me.txtDOC.Name = "txtDOC"
        Me.txtDOC.Size = New System.Drawing.Size(94, 20)
        Me.txtDOC.TabIndex = 48
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(247, 180)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "PPT"
        '
        'txtPPT
        '
        Me.txtPPT.Location = New System.Drawing.Point(241, 197)
        Me.txtPPT.Name = "txtPPT"
        Me.txtPPT.Size = New System.Drawing.Size(45, 20)
        Me.txtPPT.TabIndex = 46
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(189, 180)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Term"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(133, 180)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Plan"
        '
        'D1
        '
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column7, Me.Column6, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13})
        Me.D1.Location = New System.Drawing.Point(2, 63)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(696, 302)
        Me.D1.TabIndex = 39
        '
        'Column14
        '
        Me.Column14.HeaderText = "Sel"
        Me.Column14.Name = "Column14"
        Me.Column14.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column14.Width = 40
        '
        'Column1
        '
        Me.Column1.HeaderText = "Policy No."
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 90
        '
        'Column2
        '
        Me.Column2.HeaderText = "Plan/Term/PPT"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 90
        '
        'Column3
        '
        Me.Column3.HeaderText = "Sum Assured"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 80
        '
        'Column4
        '
        Me.Column4.HeaderText = "DOC"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 80
        '
        'Column5
        '
        Me.Column5.HeaderText = "FUP"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 80
        '
        'Column7
        '
        Me.Column7.HeaderText = "Vested Bonus"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 90
        '
        'Column6
        '
        Me.Column6.HeaderText = "Paid Up Value"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 90
        '
        'Column8
        '
        Me.Column8.HeaderText = "S.V."
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 90
        '
        'Column9
        '
        Me.Column9.HeaderText = "Loan Value"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 90
        '
        'Column10
        '
        Me.Column10.HeaderText = "Mat. Value"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 90
        '
        'Column11
        '
        Me.Column11.HeaderText = "Cal. Date"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 80
        '
        'Column12
        '
        Me.Column12.HeaderText = "St. Code"
        Me.Column12.Name = "Column12"
        Me.Column12.Visible = False
        Me.Column12.Width = 80
        '
        'Column13
        '
        Me.Column13.HeaderText = "Mode"
        Me.Column13.Name = "Column13"
        Me.Column13.Width = 60
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(268, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Policy Number"
        '
        'txtCustomerCode
        '
        Me.txtCustomerCode.Location = New System.Drawing.Point(1388, 2)
        Me.txtCustomerCode.Name = "txtCustomerCode"
        Me.txtCustomerCode.Size = New System.Drawing.Size(52, 20)
        Me.txtCustomerCode.TabIndex = 37
        '
        'ComboCustomer
        '
        Me.ComboCustomer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboCustomer.FormattingEnabled = True
        Me.ComboCustomer.Location = New System.Drawing.Point(1213, 30)
        Me.ComboCustomer.Name = "ComboCustomer"
        Me.ComboCustomer.Size = New System.Drawing.Size(186, 21)
        Me.ComboCustomer.TabIndex = 36
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1238, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Select Customer  [Optional]"
        '
        'txtFamilyCode
        '
        Me.txtFamilyCode.Location = New System.Drawing.Point(1151, 2)
        Me.txtFamilyCode.Name = "txtFamilyCode"
        Me.txtFamilyCode.Size = New System.Drawing.Size(49, 20)
        Me.txtFamilyCode.TabIndex = 34
        Me.txtFamilyCode.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1019, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Select Family  [Optional]"
        '
        'ComboFamily
        '
        Me.ComboFamily.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboFamily.FormattingEnabled = True
        Me.ComboFamily.Location = New System.Drawing.Point(999, 28)
        Me.ComboFamily.Name = "ComboFamily"
        Me.ComboFamily.Size = New System.Drawing.Size(176, 21)
        Me.ComboFamily.TabIndex = 32
        '
        'ComboPolMasterPresent
        '
        Me.ComboPolMasterPresent.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboPolMasterPresent.FormattingEnabled = True
        Me.ComboPolMasterPresent.Location = New System.Drawing.Point(21, 30)
        Me.ComboPolMasterPresent.Name = "ComboPolMasterPresent"
        Me.ComboPolMasterPresent.Size = New System.Drawing.Size(185, 21)
        Me.ComboPolMasterPresent.TabIndex = 31
        '
        'btnCalculateALL
        '
        Me.btnCalculateALL.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnCalculateALL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalculateALL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalculateALL.ForeColor = System.Drawing.Color.White
        Me.btnCalculateALL.Location = New System.Drawing.Point(524, 391)
        Me.btnCalculateALL.Name = "btnCalculateALL"
        Me.btnCalculateALL.Size = New System.Drawing.Size(163, 25)
        Me.btnCalculateALL.TabIndex = 30
        Me.btnCalculateALL.Text = "Calculate All Policy"
        Me.btnCalculateALL.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(429, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "Current Date"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 368)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(137, 13)
        Me.Label13.TabIndex = 61
        Me.Label13.Text = "Total Number of Policies : 0"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(705, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 62
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LSMCalculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(699, 453)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtSelectedPlan)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.txttoday)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnCalculateSelect)
        Me.Controls.Add(Me.ComboMode)
        Me.Controls.Add(Me.ComboPolicy)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtFUP)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPolTerm)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSA)
        Me.Controls.Add(Me.txtPlan)
        Me.Controls.Add(Me.txtDOC)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPPT)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCustomerCode)
        Me.Controls.Add(Me.ComboCustomer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFamilyCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboFamily)
        Me.Controls.Add(Me.ComboPolMasterPresent)
        Me.Controls.Add(Me.btnCalculateALL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "LSMCalculator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SV/Maturity Calculator"
        Me.TopMost = True
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSelectedPlan As System.Windows.Forms.TextBox
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txttoday As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnCalculateSelect As System.Windows.Forms.Button
    Friend WithEvents ComboMode As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPolicy As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtFUP As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPolTerm As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSA As System.Windows.Forms.TextBox
    Friend WithEvents txtPlan As System.Windows.Forms.TextBox
    Friend WithEvents txtDOC As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPPT As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
