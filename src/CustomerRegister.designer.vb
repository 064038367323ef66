<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerRegister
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomerRegister))
        Me.txtCusName = New System.Windows.Forms.TextBox()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtCusCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPolName = New System.Windows.Forms.TextBox()
        Me.xx = New System.Windows.Forms.Label()
        Me.D2 = New System.Windows.Forms.DataGridView()
        Me.Column13 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDoTransfer = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCusName
        '
        Me.txtCusName.Location = New System.Drawing.Point(5, 62)
        Me.txtCusName.Name = "txtCusName"
        Me.txtCusName.Size = New System.Drawing.Size(131, 20)
        Me.txtCusName.TabIndex = 0
        '
        'D1
        '
        Me.D1.BackgroundColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column5, Me.Column2, Me.Column4})
        Me.D1.Location = New System.Drawing.Point(5, 98)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(234, 341)
        Me.D1.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "Name"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 130
        '
        'Column5
        '
        Me.Column5.HeaderText = "Customer Code"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 60
        '
        'Column2
        '
        Me.Column2.HeaderText = "DOB"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 90
        '
        'Column4
        '
        Me.Column4.HeaderText = "Address"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 200
        '
        'txtCusCode
        '
        Me.txtCusCode.Location = New System.Drawing.Point(178, 62)
        Me.txtCusCode.Name = "txtCusCode"
        Me.txtCusCode.Size = New System.Drawing.Size(73, 20)
        Me.txtCusCode.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Customer Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(159, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Selected Customer Code"
        '
        'txtPolName
        '
        Me.txtPolName.Location = New System.Drawing.Point(545, 62)
        Me.txtPolName.Name = "txtPolName"
        Me.txtPolName.Size = New System.Drawing.Size(186, 20)
        Me.txtPolName.TabIndex = 5
        '
        'xx
        '
        Me.xx.AutoSize = True
        Me.xx.Location = New System.Drawing.Point(564, 46)
        Me.xx.Name = "xx"
        Me.xx.Size = New System.Drawing.Size(146, 13)
        Me.xx.TabIndex = 6
        Me.xx.Text = "Enter Policy Number or Name"
        '
        'D2
        '
        Me.D2.BackgroundColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.D2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column13, Me.Column3, Me.Column12, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11})
        Me.D2.Location = New System.Drawing.Point(245, 98)
        Me.D2.Name = "D2"
        Me.D2.Size = New System.Drawing.Size(631, 341)
        Me.D2.TabIndex = 7
        '
        'Column13
        '
        Me.Column13.HeaderText = "Select"
        Me.Column13.Name = "Column13"
        Me.Column13.Width = 45
        '
        'Column3
        '
        Me.Column3.HeaderText = "Policy Number"
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 90
        '
        'Column12
        '
        Me.Column12.HeaderText = "Customer Code"
        Me.Column12.Name = "Column12"
        Me.Column12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column12.Width = 60
        '
        'Column6
        '
        Me.Column6.HeaderText = "Name"
        Me.Column6.Name = "Column6"
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 120
        '
        'Column7
        '
        Me.Column7.HeaderText = "Plan Term PPT"
        Me.Column7.Name = "Column7"
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 90
        '
        'Column8
        '
        Me.Column8.HeaderText = "D.O.B."
        Me.Column8.Name = "Column8"
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 90
        '
        'Column9
        '
        Me.Column9.HeaderText = "Sum Assured"
        Me.Column9.Name = "Column9"
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 90
        '
        'Column10
        '
        Me.Column10.HeaderText = "Mode"
        Me.Column10.Name = "Column10"
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 90
        '
        'Column11
        '
        Me.Column11.HeaderText = "Premium"
        Me.Column11.Name = "Column11"
        Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 90
        '
        'btnDoTransfer
        '
        Me.btnDoTransfer.BackColor = System.Drawing.Color.LightCoral
        Me.btnDoTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDoTransfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDoTransfer.ForeColor = System.Drawing.Color.White
        Me.btnDoTransfer.Location = New System.Drawing.Point(289, 49)
        Me.btnDoTransfer.Name = "btnDoTransfer"
        Me.btnDoTransfer.Size = New System.Drawing.Size(210, 28)
        Me.btnDoTransfer.TabIndex = 8
        Me.btnDoTransfer.Text = "Transfer  Customer Code "
        Me.btnDoTransfer.UseVisualStyleBackColor = False
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(686, 376)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(156, 33)
        Me.btnRemove.TabIndex = 9
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(334, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(207, 25)
        Me.Label3.TabIndex = 617
        Me.Label3.Text = "Customer Register"
        '
        'CustomerRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PowderBlue
        Me.ClientSize = New System.Drawing.Size(887, 464)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnDoTransfer)
        Me.Controls.Add(Me.D2)
        Me.Controls.Add(Me.xx)
        Me.Controls.Add(Me.txtPolName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCusCode)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.txtCusName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CustomerRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCusName As TextBox
    Friend WithEvents D1 As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents txtCusCode As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtPolName As TextBox
    Friend WithEvents xx As Label
    Friend WithEvents D2 As DataGridView
    Friend WithEvents Column13 As DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents btnDoTransfer As Button
    Friend WithEvents btnRemove As Button
    Friend WithEvents Label3 As Label
End Class
