<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GS06A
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
        Me.txttitle1 = New System.Windows.Forms.TextBox()
        Me.txtAge1 = New System.Windows.Forms.TextBox()
        Me.txtOutgoN1 = New System.Windows.Forms.TextBox()
        Me.txtReceipts1 = New System.Windows.Forms.TextBox()
        Me.txtDOB1 = New System.Windows.Forms.TextBox()
        Me.txtOutgoG1 = New System.Windows.Forms.TextBox()
        Me.btnShowCashFlow = New System.Windows.Forms.Button()
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIrr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label322 = New System.Windows.Forms.Label()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4222 = New System.Windows.Forms.Label()
        Me.Label5222 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7222 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txttitle1
        '
        Me.txttitle1.Location = New System.Drawing.Point(74, 8)
        Me.txttitle1.Name = "txttitle1"
        Me.txttitle1.Size = New System.Drawing.Size(42, 20)
        Me.txttitle1.TabIndex = 0
        '
        'txtAge1
        '
        Me.txtAge1.Location = New System.Drawing.Point(274, 29)
        Me.txtAge1.Name = "txtAge1"
        Me.txtAge1.Size = New System.Drawing.Size(58, 20)
        Me.txtAge1.TabIndex = 2
        '
        'txtOutgoN1
        '
        Me.txtOutgoN1.Location = New System.Drawing.Point(167, 419)
        Me.txtOutgoN1.Name = "txtOutgoN1"
        Me.txtOutgoN1.Size = New System.Drawing.Size(102, 20)
        Me.txtOutgoN1.TabIndex = 3
        '
        'txtReceipts1
        '
        Me.txtReceipts1.Location = New System.Drawing.Point(113, 452)
        Me.txtReceipts1.Name = "txtReceipts1"
        Me.txtReceipts1.Size = New System.Drawing.Size(100, 20)
        Me.txtReceipts1.TabIndex = 4
        '
        'txtDOB1
        '
        Me.txtDOB1.Location = New System.Drawing.Point(93, 29)
        Me.txtDOB1.Name = "txtDOB1"
        Me.txtDOB1.Size = New System.Drawing.Size(132, 20)
        Me.txtDOB1.TabIndex = 5
        '
        'txtOutgoG1
        '
        Me.txtOutgoG1.Location = New System.Drawing.Point(53, 419)
        Me.txtOutgoG1.Name = "txtOutgoG1"
        Me.txtOutgoG1.Size = New System.Drawing.Size(108, 20)
        Me.txtOutgoG1.TabIndex = 6
        '
        'btnShowCashFlow
        '
        Me.btnShowCashFlow.Location = New System.Drawing.Point(274, 394)
        Me.btnShowCashFlow.Name = "btnShowCashFlow"
        Me.btnShowCashFlow.Size = New System.Drawing.Size(143, 23)
        Me.btnShowCashFlow.TabIndex = 7
        Me.btnShowCashFlow.Text = "Show Cash Flow"
        Me.btnShowCashFlow.UseVisualStyleBackColor = True
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(120, 9)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(199, 20)
        Me.txtName1.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Name"
        '
        'txtIrr
        '
        Me.txtIrr.Location = New System.Drawing.Point(292, 420)
        Me.txtIrr.Name = "txtIrr"
        Me.txtIrr.Size = New System.Drawing.Size(71, 20)
        Me.txtIrr.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "DOB"
        '
        'Label322
        '
        Me.Label322.AutoSize = True
        Me.Label322.Location = New System.Drawing.Point(4, 423)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(36, 13)
        Me.Label322.TabIndex = 13
        Me.Label322.Text = "Outgo"
        '
        'D1
        '
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Acc, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.D1.Location = New System.Drawing.Point(5, 45)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(538, 343)
        Me.D1.TabIndex = 14
        '
        'Column1
        '
        Me.Column1.HeaderText = "Age"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Natural Risk Cover"
        Me.Column2.Name = "Column2"
        '
        'Acc
        '
        Me.Acc.HeaderText = "Accident Risk Cover"
        Me.Acc.Name = "Acc"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Annual Premium"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Tax Saving"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Net Out go"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Maturity Amount"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Amount in Hand after paying premium"
        Me.Column7.Name = "Column7"
        '
        'Label4222
        '
        Me.Label4222.AutoSize = True
        Me.Label4222.Location = New System.Drawing.Point(33, 397)
        Me.Label4222.Name = "Label4222"
        Me.Label4222.Size = New System.Drawing.Size(95, 13)
        Me.Label4222.TabIndex = 15
        Me.Label4222.Text = "Before Tax Saving"
        '
        'Label5222
        '
        Me.Label5222.AutoSize = True
        Me.Label5222.Location = New System.Drawing.Point(7, 459)
        Me.Label5222.Name = "Label5222"
        Me.Label5222.Size = New System.Drawing.Size(100, 13)
        Me.Label5222.TabIndex = 16
        Me.Label5222.Text = "Receipts (Tax Free)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(337, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Age"
        '
        'Label7222
        '
        Me.Label7222.AutoSize = True
        Me.Label7222.Location = New System.Drawing.Point(167, 397)
        Me.Label7222.Name = "Label7222"
        Me.Label7222.Size = New System.Drawing.Size(86, 13)
        Me.Label7222.TabIndex = 18
        Me.Label7222.Text = "After Tax Saving"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1057, 486)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "111"
        '
        'GS06A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(207, 106)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7222)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5222)
        Me.Controls.Add(Me.Label4222)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.Label322)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtIrr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtName1)
        Me.Controls.Add(Me.btnShowCashFlow)
        Me.Controls.Add(Me.txtOutgoG1)
        Me.Controls.Add(Me.txtDOB1)
        Me.Controls.Add(Me.txtReceipts1)
        Me.Controls.Add(Me.txtOutgoN1)
        Me.Controls.Add(Me.txtAge1)
        Me.Controls.Add(Me.txttitle1)
        Me.Name = "GS06A"
        Me.Text = """Higher Education and Marriage"""
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txttitle1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAge1 As System.Windows.Forms.TextBox
    Friend WithEvents txtOutgoN1 As System.Windows.Forms.TextBox
    Friend WithEvents txtReceipts1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDOB1 As System.Windows.Forms.TextBox
    Friend WithEvents txtOutgoG1 As System.Windows.Forms.TextBox
    Friend WithEvents btnShowCashFlow As System.Windows.Forms.Button
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIrr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label322 As System.Windows.Forms.Label
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Acc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label4222 As System.Windows.Forms.Label
    Friend WithEvents Label5222 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7222 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
