<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Loan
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboPolicyNo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DTPDOC = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtLoanAmount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtRate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DTPLoanDate = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DTPBPIDue = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtBPIAmount = New System.Windows.Forms.TextBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnInterest = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridView1Col1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Loan Id"
        '
        'txtId
        '
        Me.txtId.ReadOnly = True
        Me.txtId.Location = New System.Drawing.Point(140, 12)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(100, 20)
        Me.txtId.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Policy Number"
        '
        'ComboPolicyNo
        '
        Me.ComboPolicyNo.Location = New System.Drawing.Point(140, 38)
        Me.ComboPolicyNo.Name = "ComboPolicyNo"
        Me.ComboPolicyNo.Size = New System.Drawing.Size(150, 20)
        Me.ComboPolicyNo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(140, 64)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(250, 20)
        Me.txtName.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "DOC"
        '
        'DTPDOC
        '
        Me.DTPDOC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDOC.CustomFormat = "dd/MM/yyyy"
        Me.DTPDOC.Location = New System.Drawing.Point(140, 90)
        Me.DTPDOC.Name = "DTPDOC"
        Me.DTPDOC.Size = New System.Drawing.Size(100, 20)
        Me.DTPDOC.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Loan Amount"
        '
        'txtLoanAmount
        '
        Me.txtLoanAmount.Location = New System.Drawing.Point(140, 116)
        Me.txtLoanAmount.Name = "txtLoanAmount"
        Me.txtLoanAmount.Size = New System.Drawing.Size(150, 20)
        Me.txtLoanAmount.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Interest Rate (%)"
        '
        'txtRate
        '
        Me.txtRate.Location = New System.Drawing.Point(140, 142)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(100, 20)
        Me.txtRate.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Loan Date"
        '
        'DTPLoanDate
        '
        Me.DTPLoanDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPLoanDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPLoanDate.Location = New System.Drawing.Point(140, 168)
        Me.DTPLoanDate.Name = "DTPLoanDate"
        Me.DTPLoanDate.Size = New System.Drawing.Size(100, 20)
        Me.DTPLoanDate.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "BPI Due Date"
        '
        'DTPBPIDue
        '
        Me.DTPBPIDue.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPBPIDue.CustomFormat = "dd/MM/yyyy"
        Me.DTPBPIDue.Location = New System.Drawing.Point(140, 194)
        Me.DTPBPIDue.Name = "DTPBPIDue"
        Me.DTPBPIDue.Size = New System.Drawing.Size(100, 20)
        Me.DTPBPIDue.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "BPI Amount"
        '
        'txtBPIAmount
        '
        Me.txtBPIAmount.Location = New System.Drawing.Point(140, 220)
        Me.txtBPIAmount.Name = "txtBPIAmount"
        Me.txtBPIAmount.Size = New System.Drawing.Size(150, 20)
        Me.txtBPIAmount.TabIndex = 17
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(420, 12)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(100, 28)
        Me.btnNew.TabIndex = 18
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(420, 46)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 28)
        Me.btnSave.TabIndex = 19
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(420, 80)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 28)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnInterest
        '
        Me.btnInterest.Location = New System.Drawing.Point(420, 114)
        Me.btnInterest.Name = "btnInterest"
        Me.btnInterest.Size = New System.Drawing.Size(100, 28)
        Me.btnInterest.TabIndex = 21
        Me.btnInterest.Text = "Loan Interest"
        Me.btnInterest.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridView1Col1, Me.DataGridView1Col2, Me.DataGridView1Col3, Me.DataGridView1Col4, Me.DataGridView1Col5, Me.DataGridView1Col6, Me.DataGridView1Col7, Me.DataGridView1Col8, Me.DataGridView1Col9})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.Location = New System.Drawing.Point(12, 256)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(776, 232)
        Me.DataGridView1.TabIndex = 22
        '
        'DataGridView1Col1
        '
        Me.DataGridView1Col1.HeaderText = "Id"
        Me.DataGridView1Col1.Name = "DataGridView1Col1"
        '
        'DataGridView1Col2
        '
        Me.DataGridView1Col2.HeaderText = "Policy Number"
        Me.DataGridView1Col2.Name = "DataGridView1Col2"
        '
        'DataGridView1Col3
        '
        Me.DataGridView1Col3.HeaderText = "Name"
        Me.DataGridView1Col3.Name = "DataGridView1Col3"
        '
        'DataGridView1Col4
        '
        Me.DataGridView1Col4.HeaderText = "Loan Amount"
        Me.DataGridView1Col4.Name = "DataGridView1Col4"
        '
        'DataGridView1Col5
        '
        Me.DataGridView1Col5.HeaderText = "Rate"
        Me.DataGridView1Col5.Name = "DataGridView1Col5"
        '
        'DataGridView1Col6
        '
        Me.DataGridView1Col6.HeaderText = "Loan Date"
        Me.DataGridView1Col6.Name = "DataGridView1Col6"
        '
        'DataGridView1Col7
        '
        Me.DataGridView1Col7.HeaderText = "DOC"
        Me.DataGridView1Col7.Name = "DataGridView1Col7"
        '
        'DataGridView1Col8
        '
        Me.DataGridView1Col8.HeaderText = "BPI Due Date"
        Me.DataGridView1Col8.Name = "DataGridView1Col8"
        '
        'DataGridView1Col9
        '
        Me.DataGridView1Col9.HeaderText = "BPI Amount"
        Me.DataGridView1Col9.Name = "DataGridView1Col9"
        '
        'Loan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboPolicyNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DTPDOC)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtLoanAmount)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DTPLoanDate)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.DTPBPIDue)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtBPIAmount)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnInterest)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "Loan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Loan Detail"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboPolicyNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTPDOC As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLoanAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DTPLoanDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTPBPIDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtBPIAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnInterest As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1Col1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col9 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
