Partial Class inputtoPresentationNEW
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(inputtoPresentationNEW))
        Me.btnModifyPP = New System.Windows.Forms.Button()
        Me.txtTSA_C = New System.Windows.Forms.TextBox()
        Me.txtTACCSA_C = New System.Windows.Forms.TextBox()
        Me.txtTTRSA_C = New System.Windows.Forms.TextBox()
        Me.txtTCIRSA_C = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotalAP = New System.Windows.Forms.TextBox()
        Me.txtTSA_P = New System.Windows.Forms.TextBox()
        Me.txtTACCSA_P = New System.Windows.Forms.TextBox()
        Me.txtTTRSA_P = New System.Windows.Forms.TextBox()
        Me.Column3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.txtTCIRSA_P = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTSA_T = New System.Windows.Forms.TextBox()
        Me.txtTACCSA_T = New System.Windows.Forms.TextBox()
        Me.txtTTRSA_T = New System.Windows.Forms.TextBox()
        Me.txtTCIRSA_T = New System.Windows.Forms.TextBox()
        Me.btnGenerationPresentation = New System.Windows.Forms.Button()
        Me.btnDoModification = New System.Windows.Forms.Button()
        Me.txtTSinglePremium = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboTaxRate = New System.Windows.Forms.ComboBox()
        Me.btnShowULIP = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.btnJSWorking = New System.Windows.Forms.Button()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnModifyPP
        '
        Me.btnModifyPP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModifyPP.Location = New System.Drawing.Point(376, 551)
        Me.btnModifyPP.Name = "btnModifyPP"
        Me.btnModifyPP.Size = New System.Drawing.Size(75, 38)
        Me.btnModifyPP.TabIndex = 135
        Me.btnModifyPP.Text = "Button1"
        Me.btnModifyPP.UseVisualStyleBackColor = True
        '
        'txtTSA_C
        '
        Me.txtTSA_C.Location = New System.Drawing.Point(88, 365)
        Me.txtTSA_C.Name = "txtTSA_C"
        Me.txtTSA_C.Size = New System.Drawing.Size(78, 20)
        Me.txtTSA_C.TabIndex = 123
        '
        'txtTACCSA_C
        '
        Me.txtTACCSA_C.Location = New System.Drawing.Point(181, 364)
        Me.txtTACCSA_C.Name = "txtTACCSA_C"
        Me.txtTACCSA_C.Size = New System.Drawing.Size(80, 20)
        Me.txtTACCSA_C.TabIndex = 122
        '
        'txtTTRSA_C
        '
        Me.txtTTRSA_C.Location = New System.Drawing.Point(276, 364)
        Me.txtTTRSA_C.Name = "txtTTRSA_C"
        Me.txtTTRSA_C.Size = New System.Drawing.Size(80, 20)
        Me.txtTTRSA_C.TabIndex = 121
        '
        'txtTCIRSA_C
        '
        Me.txtTCIRSA_C.Location = New System.Drawing.Point(376, 364)
        Me.txtTCIRSA_C.Name = "txtTCIRSA_C"
        Me.txtTCIRSA_C.Size = New System.Drawing.Size(79, 20)
        Me.txtTCIRSA_C.TabIndex = 120
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(88, 346)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "Base SA"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(189, 348)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 15)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "Acc  SA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(390, 346)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 15)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "CIR SA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(288, 348)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 15)
        Me.Label4.TabIndex = 116
        Me.Label4.Text = "Term SA"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(12, 368)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 15)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "CURRENT"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(8, 395)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 15)
        Me.Label6.TabIndex = 114
        Me.Label6.Text = "PREVIOUS"
        '
        'txtTotalAP
        '
        Me.txtTotalAP.Location = New System.Drawing.Point(466, 364)
        Me.txtTotalAP.Name = "txtTotalAP"
        Me.txtTotalAP.Size = New System.Drawing.Size(66, 20)
        Me.txtTotalAP.TabIndex = 103
        '
        'txtTSA_P
        '
        Me.txtTSA_P.Location = New System.Drawing.Point(88, 393)
        Me.txtTSA_P.Name = "txtTSA_P"
        Me.txtTSA_P.Size = New System.Drawing.Size(78, 20)
        Me.txtTSA_P.TabIndex = 113
        '
        'txtTACCSA_P
        '
        Me.txtTACCSA_P.Location = New System.Drawing.Point(182, 393)
        Me.txtTACCSA_P.Name = "txtTACCSA_P"
        Me.txtTACCSA_P.Size = New System.Drawing.Size(79, 20)
        Me.txtTACCSA_P.TabIndex = 112
        '
        'txtTTRSA_P
        '
        Me.txtTTRSA_P.Location = New System.Drawing.Point(277, 393)
        Me.txtTTRSA_P.Name = "txtTTRSA_P"
        Me.txtTTRSA_P.Size = New System.Drawing.Size(79, 20)
        Me.txtTTRSA_P.TabIndex = 111
        '
        'Column3
        '
        Me.Column3.HeaderText = "Select"
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'txtTCIRSA_P
        '
        Me.txtTCIRSA_P.Location = New System.Drawing.Point(377, 393)
        Me.txtTCIRSA_P.Name = "txtTCIRSA_P"
        Me.txtTCIRSA_P.Size = New System.Drawing.Size(78, 20)
        Me.txtTCIRSA_P.TabIndex = 110
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(20, 428)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 15)
        Me.Label7.TabIndex = 109
        Me.Label7.Text = "Total"
        '
        'txtTSA_T
        '
        Me.txtTSA_T.Location = New System.Drawing.Point(88, 425)
        Me.txtTSA_T.Name = "txtTSA_T"
        Me.txtTSA_T.Size = New System.Drawing.Size(78, 20)
        Me.txtTSA_T.TabIndex = 108
        '
        'txtTACCSA_T
        '
        Me.txtTACCSA_T.Location = New System.Drawing.Point(183, 424)
        Me.txtTACCSA_T.Name = "txtTACCSA_T"
        Me.txtTACCSA_T.Size = New System.Drawing.Size(78, 20)
        Me.txtTACCSA_T.TabIndex = 107
        '
        'txtTTRSA_T
        '
        Me.txtTTRSA_T.Location = New System.Drawing.Point(278, 424)
        Me.txtTTRSA_T.Name = "txtTTRSA_T"
        Me.txtTTRSA_T.Size = New System.Drawing.Size(78, 20)
        Me.txtTTRSA_T.TabIndex = 106
        '
        'txtTCIRSA_T
        '
        Me.txtTCIRSA_T.Location = New System.Drawing.Point(378, 424)
        Me.txtTCIRSA_T.Name = "txtTCIRSA_T"
        Me.txtTCIRSA_T.Size = New System.Drawing.Size(78, 20)
        Me.txtTCIRSA_T.TabIndex = 105
        '
        'btnGenerationPresentation
        '
        Me.btnGenerationPresentation.BackColor = System.Drawing.Color.LightBlue
        Me.btnGenerationPresentation.BackgroundImage = CType(resources.GetObject("btnGenerationPresentation.BackgroundImage"), System.Drawing.Image)
        Me.btnGenerationPresentation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGenerationPresentation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerationPresentation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerationPresentation.ForeColor = System.Drawing.Color.Maroon
        Me.btnGenerationPresentation.Location = New System.Drawing.Point(746, 422)
        Me.btnGenerationPresentation.Name = "btnGenerationPresentation"
        Me.btnGenerationPresentation.Size = New System.Drawing.Size(167, 31)
        Me.btnGenerationPresentation.TabIndex = 104
        Me.btnGenerationPresentation.Text = "Show  Presentation"
        Me.btnGenerationPresentation.UseVisualStyleBackColor = False
        '
        'btnDoModification
        '
        Me.btnDoModification.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDoModification.Location = New System.Drawing.Point(503, 552)
        Me.btnDoModification.Name = "btnDoModification"
        Me.btnDoModification.Size = New System.Drawing.Size(110, 37)
        Me.btnDoModification.TabIndex = 134
        Me.btnDoModification.Text = "Button1"
        Me.btnDoModification.UseVisualStyleBackColor = True
        '
        'txtTSinglePremium
        '
        Me.txtTSinglePremium.Location = New System.Drawing.Point(554, 364)
        Me.txtTSinglePremium.Name = "txtTSinglePremium"
        Me.txtTSinglePremium.Size = New System.Drawing.Size(75, 20)
        Me.txtTSinglePremium.TabIndex = 133
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(551, 346)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 15)
        Me.Label11.TabIndex = 132
        Me.Label11.Text = "Single Premium"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(481, 397)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 15)
        Me.Label10.TabIndex = 131
        Me.Label10.Text = "Tax Slab"
        '
        'ComboTaxRate
        '
        Me.ComboTaxRate.FormattingEnabled = True
        Me.ComboTaxRate.Location = New System.Drawing.Point(466, 423)
        Me.ComboTaxRate.Name = "ComboTaxRate"
        Me.ComboTaxRate.Size = New System.Drawing.Size(67, 21)
        Me.ComboTaxRate.TabIndex = 130
        '
        'btnShowULIP
        '
        Me.btnShowULIP.BackColor = System.Drawing.Color.LightBlue
        Me.btnShowULIP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowULIP.Location = New System.Drawing.Point(648, 552)
        Me.btnShowULIP.Name = "btnShowULIP"
        Me.btnShowULIP.Size = New System.Drawing.Size(132, 31)
        Me.btnShowULIP.TabIndex = 129
        Me.btnShowULIP.Text = "ULIP CASH FLOW"
        Me.btnShowULIP.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(292, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(282, 15)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "PLANS INCLUDED IN THE PRESENTATION"
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.LightBlue
        Me.btnCLOSE.BackgroundImage = CType(resources.GetObject("btnCLOSE.BackgroundImage"), System.Drawing.Image)
        Me.btnCLOSE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCLOSE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.Maroon
        Me.btnCLOSE.Location = New System.Drawing.Point(746, 348)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(167, 31)
        Me.btnCLOSE.TabIndex = 127
        Me.btnCLOSE.Text = "Add New Plan"
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'btnJSWorking
        '
        Me.btnJSWorking.BackColor = System.Drawing.Color.LightBlue
        Me.btnJSWorking.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJSWorking.Location = New System.Drawing.Point(786, 552)
        Me.btnJSWorking.Name = "btnJSWorking"
        Me.btnJSWorking.Size = New System.Drawing.Size(166, 31)
        Me.btnJSWorking.TabIndex = 126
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
        Me.btnDELETE.Location = New System.Drawing.Point(746, 384)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(167, 31)
        Me.btnDELETE.TabIndex = 125
        Me.btnDELETE.Text = "Delete"
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "Name"
        Me.Column12.Name = "Column12"
        '
        'D1
        '
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column2, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column3})
        Me.D1.Location = New System.Drawing.Point(12, 37)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(916, 300)
        Me.D1.TabIndex = 124
        '
        'Column1
        '
        Me.Column1.HeaderText = "Plan Code / Terms"
        Me.Column1.Name = "Column1"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Base Sum Assd"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Acc Sum Assd"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Term Sum Assd"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "CIR sum Assd"
        Me.Column7.Name = "Column7"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Mode"
        Me.Column2.Name = "Column2"
        '
        'Column8
        '
        Me.Column8.HeaderText = "Premium"
        Me.Column8.Name = "Column8"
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
        'Column11
        '
        Me.Column11.HeaderText = "CSR NO"
        Me.Column11.Name = "Column11"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(463, 346)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 15)
        Me.Label8.TabIndex = 102
        Me.Label8.Text = "Ann.Premium"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(553, 467)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 136
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'inputtoPresentationNEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 530)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnModifyPP)
        Me.Controls.Add(Me.txtTSA_C)
        Me.Controls.Add(Me.txtTACCSA_C)
        Me.Controls.Add(Me.txtTTRSA_C)
        Me.Controls.Add(Me.txtTCIRSA_C)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTotalAP)
        Me.Controls.Add(Me.txtTSA_P)
        Me.Controls.Add(Me.txtTACCSA_P)
        Me.Controls.Add(Me.txtTTRSA_P)
        Me.Controls.Add(Me.txtTCIRSA_P)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTSA_T)
        Me.Controls.Add(Me.txtTACCSA_T)
        Me.Controls.Add(Me.txtTTRSA_T)
        Me.Controls.Add(Me.txtTCIRSA_T)
        Me.Controls.Add(Me.btnGenerationPresentation)
        Me.Controls.Add(Me.btnDoModification)
        Me.Controls.Add(Me.txtTSinglePremium)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ComboTaxRate)
        Me.Controls.Add(Me.btnShowULIP)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.btnJSWorking)
        Me.Controls.Add(Me.btnDELETE)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.Label8)
        Me.Name = "inputtoPresentationNEW"
        Me.Text = "Perfect"
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnModifyPP As System.Windows.Forms.Button
    Friend WithEvents txtTSA_C As System.Windows.Forms.TextBox
    Friend WithEvents txtTACCSA_C As System.Windows.Forms.TextBox
    Friend WithEvents txtTTRSA_C As System.Windows.Forms.TextBox
    Friend WithEvents txtTCIRSA_C As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
