<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EarlierPolicies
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
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtCSRNo = New System.Windows.Forms.TextBox()
        Me.xx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtTotalCIRSA = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txttotalTRSA = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTotalAccSA = New System.Windows.Forms.TextBox()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txttotalBaseSA = New System.Windows.Forms.TextBox()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtxNumber = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnUpDate = New System.Windows.Forms.Button()
        Me.ComboNameTitle = New System.Windows.Forms.ComboBox()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAddNew = New System.Windows.Forms.Button()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtCIRSA = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtBaseSA = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAccSA = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTRSA = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPolTerm = New System.Windows.Forms.TextBox()
        Me.txtPPT = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPlanCode = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtDOB = New System.Windows.Forms.MaskedTextBox()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Column6
        '
        Me.Column6.HeaderText = "PPT"
        Me.Column6.Name = "Column6"
        '
        'txtCSRNo
        '
        Me.txtCSRNo.Location = New System.Drawing.Point(636, 89)
        Me.txtCSRNo.Name = "txtCSRNo"
        Me.txtCSRNo.Size = New System.Drawing.Size(49, 20)
        Me.txtCSRNo.TabIndex = 72
        '
        'xx
        '
        Me.xx.HeaderText = "Acc SA"
        Me.xx.Name = "xx"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(634, 70)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 71
        Me.Label16.Text = "CSR No"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(714, 68)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 70
        Me.Label15.Text = "Rec. No."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(607, 398)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 13)
        Me.Label14.TabIndex = 69
        Me.Label14.Text = "Total CIR SA"
        '
        'Column8
        '
        Me.Column8.HeaderText = "Term SA"
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.HeaderText = "CIR SA"
        Me.Column9.Name = "Column9"
        '
        'txtTotalCIRSA
        '
        Me.txtTotalCIRSA.Location = New System.Drawing.Point(702, 395)
        Me.txtTotalCIRSA.Name = "txtTotalCIRSA"
        Me.txtTotalCIRSA.Size = New System.Drawing.Size(76, 20)
        Me.txtTotalCIRSA.TabIndex = 68
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(425, 400)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 13)
        Me.Label13.TabIndex = 67
        Me.Label13.Text = "Total Term SA"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Base SA"
        Me.Column7.Name = "Column7"
        '
        'txttotalTRSA
        '
        Me.txttotalTRSA.Location = New System.Drawing.Point(520, 397)
        Me.txttotalTRSA.Name = "txttotalTRSA"
        Me.txttotalTRSA.Size = New System.Drawing.Size(76, 20)
        Me.txttotalTRSA.TabIndex = 66
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(234, 400)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 65
        Me.Label12.Text = "Total Acc SA"
        '
        'txtTotalAccSA
        '
        Me.txtTotalAccSA.Location = New System.Drawing.Point(329, 397)
        Me.txtTotalAccSA.Name = "txtTotalAccSA"
        Me.txtTotalAccSA.Size = New System.Drawing.Size(76, 20)
        Me.txtTotalAccSA.TabIndex = 64
        '
        'Column10
        '
        Me.Column10.HeaderText = "CSR No"
        Me.Column10.Name = "Column10"
        '
        'txttotalBaseSA
        '
        Me.txttotalBaseSA.Location = New System.Drawing.Point(142, 396)
        Me.txttotalBaseSA.Name = "txttotalBaseSA"
        Me.txttotalBaseSA.Size = New System.Drawing.Size(76, 20)
        Me.txttotalBaseSA.TabIndex = 63
        '
        'Column11
        '
        Me.Column11.HeaderText = "Rec No"
        Me.Column11.Name = "Column11"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Policy Term"
        Me.Column5.Name = "Column5"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(47, 399)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 62
        Me.Label11.Text = "Total Base SA"
        '
        'txtxNumber
        '
        Me.txtxNumber.Location = New System.Drawing.Point(716, 87)
        Me.txtxNumber.Name = "txtxNumber"
        Me.txtxNumber.Size = New System.Drawing.Size(49, 20)
        Me.txtxNumber.TabIndex = 61
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Brown
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(353, 434)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(101, 41)
        Me.btnClose.TabIndex = 60
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Brown
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Location = New System.Drawing.Point(474, 132)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(92, 40)
        Me.btnDelete.TabIndex = 59
        Me.btnDelete.Text = "DELETE"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnUpDate
        '
        Me.btnUpDate.BackColor = System.Drawing.Color.Brown
        Me.btnUpDate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUpDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpDate.ForeColor = System.Drawing.Color.White
        Me.btnUpDate.Location = New System.Drawing.Point(348, 132)
        Me.btnUpDate.Name = "btnUpDate"
        Me.btnUpDate.Size = New System.Drawing.Size(96, 40)
        Me.btnUpDate.TabIndex = 58
        Me.btnUpDate.Text = "UPDATE"
        Me.btnUpDate.UseVisualStyleBackColor = False
        '
        'ComboNameTitle
        '
        Me.ComboNameTitle.FormattingEnabled = True
        Me.ComboNameTitle.Location = New System.Drawing.Point(29, 30)
        Me.ComboNameTitle.Name = "ComboNameTitle"
        Me.ComboNameTitle.Size = New System.Drawing.Size(52, 21)
        Me.ComboNameTitle.TabIndex = 37
        '
        'Column4
        '
        Me.Column4.HeaderText = "Plan Code"
        Me.Column4.Name = "Column4"
        '
        'btnAddNew
        '
        Me.btnAddNew.BackColor = System.Drawing.Color.Brown
        Me.btnAddNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNew.ForeColor = System.Drawing.Color.White
        Me.btnAddNew.Location = New System.Drawing.Point(179, 132)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(106, 40)
        Me.btnAddNew.TabIndex = 73
        Me.btnAddNew.Text = "ADD NEW RECORD"
        Me.btnAddNew.UseVisualStyleBackColor = False
        '
        'D1
        '
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.xx, Me.Column8, Me.Column9, Me.Column10, Me.Column11})
        Me.D1.Location = New System.Drawing.Point(7, 178)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(829, 208)
        Me.D1.TabIndex = 57
        '
        'Column1
        '
        Me.Column1.HeaderText = "Name Title"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Name"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "D.O.B."
        Me.Column3.Name = "Column3"
        '
        'txtCIRSA
        '
        Me.txtCIRSA.Location = New System.Drawing.Point(501, 89)
        Me.txtCIRSA.Name = "txtCIRSA"
        Me.txtCIRSA.Size = New System.Drawing.Size(76, 20)
        Me.txtCIRSA.TabIndex = 56
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(500, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 13)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "CIR Sum Assd"
        '
        'txtBaseSA
        '
        Me.txtBaseSA.Location = New System.Drawing.Point(29, 89)
        Me.txtBaseSA.Name = "txtBaseSA"
        Me.txtBaseSA.Size = New System.Drawing.Size(84, 20)
        Me.txtBaseSA.TabIndex = 54
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(34, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 13)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Base Sum Assd."
        '
        'txtAccSA
        '
        Me.txtAccSA.Location = New System.Drawing.Point(204, 89)
        Me.txtAccSA.Name = "txtAccSA"
        Me.txtAccSA.Size = New System.Drawing.Size(79, 20)
        Me.txtAccSA.TabIndex = 52
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(207, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "Acc Sum Assd"
        '
        'txtTRSA
        '
        Me.txtTRSA.Location = New System.Drawing.Point(359, 89)
        Me.txtTRSA.Name = "txtTRSA"
        Me.txtTRSA.Size = New System.Drawing.Size(76, 20)
        Me.txtTRSA.TabIndex = 50
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(345, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 13)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "Term Rider Sum Assd"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(667, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Premium Term"
        '
        'txtPolTerm
        '
        Me.txtPolTerm.Location = New System.Drawing.Point(565, 29)
        Me.txtPolTerm.Name = "txtPolTerm"
        Me.txtPolTerm.Size = New System.Drawing.Size(54, 20)
        Me.txtPolTerm.TabIndex = 46
        '
        'txtPPT
        '
        Me.txtPPT.Location = New System.Drawing.Point(678, 30)
        Me.txtPPT.Name = "txtPPT"
        Me.txtPPT.Size = New System.Drawing.Size(49, 20)
        Me.txtPPT.TabIndex = 48
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(563, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Pol. Term"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(456, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Plan Code"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(326, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "D.O.B."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(161, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Name Title"
        '
        'txtPlanCode
        '
        Me.txtPlanCode.Location = New System.Drawing.Point(455, 29)
        Me.txtPlanCode.Name = "txtPlanCode"
        Me.txtPlanCode.Size = New System.Drawing.Size(61, 20)
        Me.txtPlanCode.TabIndex = 39
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(97, 30)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(161, 20)
        Me.txtName.TabIndex = 38
        '
        'txtDOB
        '
        Me.txtDOB.Location = New System.Drawing.Point(299, 32)
        Me.txtDOB.Mask = "00/00/0000"
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(100, 20)
        Me.txtDOB.TabIndex = 74
        '
        'EarlierPolicies
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 558)
        Me.Controls.Add(Me.txtDOB)
        Me.Controls.Add(Me.txtCSRNo)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtTotalCIRSA)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txttotalTRSA)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtTotalAccSA)
        Me.Controls.Add(Me.txttotalBaseSA)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtxNumber)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnUpDate)
        Me.Controls.Add(Me.ComboNameTitle)
        Me.Controls.Add(Me.btnAddNew)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.txtCIRSA)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtBaseSA)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtAccSA)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTRSA)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPolTerm)
        Me.Controls.Add(Me.txtPPT)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPlanCode)
        Me.Controls.Add(Me.txtName)
        Me.Name = "EarlierPolicies"
        Me.Text = "Perfect"
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtCSRNo As System.Windows.Forms.TextBox
    Friend WithEvents xx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalCIRSA As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txttotalTRSA As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAccSA As System.Windows.Forms.TextBox
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txttotalBaseSA As System.Windows.Forms.TextBox
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtxNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnUpDate As System.Windows.Forms.Button
    Friend WithEvents ComboNameTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtCIRSA As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBaseSA As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAccSA As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTRSA As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPolTerm As System.Windows.Forms.TextBox
    Friend WithEvents txtPPT As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPlanCode As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtDOB As System.Windows.Forms.MaskedTextBox
End Class
