<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BDI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BDI))
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnShowDatingBackRules = New System.Windows.Forms.Button()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtBDIamount = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtIntRate = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPlanCode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtToday = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDOC = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboMode = New System.Windows.Forms.ComboBox()
        Me.btnFill = New System.Windows.Forms.Button()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtPrmAmount = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.D1 = New System.Windows.Forms.DataGridView()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Column6
        '
        Me.Column6.HeaderText = "Date today"
        Me.Column6.Name = "Column6"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Months from Date of commence ment"
        Me.Column4.Name = "Column4"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Diff. ( Months/ Days"
        Me.Column7.Name = "Column7"
        '
        'btnShowDatingBackRules
        '
        Me.btnShowDatingBackRules.BackgroundImage = CType(resources.GetObject("btnShowDatingBackRules.BackgroundImage"), System.Drawing.Image)
        Me.btnShowDatingBackRules.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnShowDatingBackRules.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowDatingBackRules.ForeColor = System.Drawing.Color.Maroon
        Me.btnShowDatingBackRules.Location = New System.Drawing.Point(18, 397)
        Me.btnShowDatingBackRules.Name = "btnShowDatingBackRules"
        Me.btnShowDatingBackRules.Size = New System.Drawing.Size(164, 25)
        Me.btnShowDatingBackRules.TabIndex = 56
        Me.btnShowDatingBackRules.Text = "Show Dating Back Rules"
        Me.btnShowDatingBackRules.UseVisualStyleBackColor = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "Months for which Interest is charged"
        Me.Column5.Name = "Column5"
        '
        'txtBDIamount
        '
        Me.txtBDIamount.Location = New System.Drawing.Point(668, 400)
        Me.txtBDIamount.Name = "txtBDIamount"
        Me.txtBDIamount.Size = New System.Drawing.Size(63, 20)
        Me.txtBDIamount.TabIndex = 55
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(499, 404)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(161, 15)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Interest For Dating Back"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(713, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 15)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "%"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Interest Due"
        Me.Column3.Name = "Column3"
        '
        'txtIntRate
        '
        Me.txtIntRate.Location = New System.Drawing.Point(656, 29)
        Me.txtIntRate.Name = "txtIntRate"
        Me.txtIntRate.Size = New System.Drawing.Size(51, 20)
        Me.txtIntRate.TabIndex = 52
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(653, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 15)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Int. Rate"
        '
        'txtPlanCode
        '
        Me.txtPlanCode.Location = New System.Drawing.Point(552, 29)
        Me.txtPlanCode.Name = "txtPlanCode"
        Me.txtPlanCode.Size = New System.Drawing.Size(51, 20)
        Me.txtPlanCode.TabIndex = 50
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(549, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 15)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Plan Code"
        '
        'txtToday
        '
        Me.txtToday.CustomFormat = "dd/MM/yyyy"
        Me.txtToday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtToday.Location = New System.Drawing.Point(137, 29)
        Me.txtToday.Name = "txtToday"
        Me.txtToday.Size = New System.Drawing.Size(95, 20)
        Me.txtToday.TabIndex = 48
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(177, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 15)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Today"
        '
        'txtDOC
        '
        Me.txtDOC.CustomFormat = "dd/MM/yyyy"
        Me.txtDOC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDOC.Location = New System.Drawing.Point(13, 29)
        Me.txtDOC.Name = "txtDOC"
        Me.txtDOC.Size = New System.Drawing.Size(95, 20)
        Me.txtDOC.TabIndex = 46
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(10, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 15)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Date of Comm."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(284, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 15)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Premium Mode"
        '
        'ComboMode
        '
        Me.ComboMode.FormattingEnabled = True
        Me.ComboMode.Location = New System.Drawing.Point(298, 29)
        Me.ComboMode.Name = "ComboMode"
        Me.ComboMode.Size = New System.Drawing.Size(54, 21)
        Me.ComboMode.TabIndex = 43
        '
        'btnFill
        '
        Me.btnFill.BackgroundImage = CType(resources.GetObject("btnFill.BackgroundImage"), System.Drawing.Image)
        Me.btnFill.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFill.ForeColor = System.Drawing.Color.Maroon
        Me.btnFill.Location = New System.Drawing.Point(320, 57)
        Me.btnFill.Name = "btnFill"
        Me.btnFill.Size = New System.Drawing.Size(124, 25)
        Me.btnFill.TabIndex = 39
        Me.btnFill.Text = "Fill Table"
        Me.btnFill.UseVisualStyleBackColor = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "Premium Due Date"
        Me.Column1.Name = "Column1"
        '
        'btnClose
        '
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Maroon
        Me.btnClose.Location = New System.Drawing.Point(347, 399)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(87, 25)
        Me.btnClose.TabIndex = 38
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Premium Amount"
        Me.Column2.Name = "Column2"
        '
        'txtPrmAmount
        '
        Me.txtPrmAmount.Location = New System.Drawing.Point(425, 29)
        Me.txtPrmAmount.Name = "txtPrmAmount"
        Me.txtPrmAmount.Size = New System.Drawing.Size(71, 20)
        Me.txtPrmAmount.TabIndex = 42
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(422, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 15)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Premium Amt."
        '
        'D1
        '
        Me.D1.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.D1.Location = New System.Drawing.Point(13, 88)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(719, 296)
        Me.D1.TabIndex = 40
        '
        'BDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 434)
        Me.Controls.Add(Me.btnShowDatingBackRules)
        Me.Controls.Add(Me.txtBDIamount)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtIntRate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPlanCode)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtToday)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDOC)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboMode)
        Me.Controls.Add(Me.btnFill)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtPrmAmount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.D1)
        Me.Name = "BDI"
        Me.Text = "Perfect"
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnShowDatingBackRules As System.Windows.Forms.Button
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtBDIamount As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtIntRate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPlanCode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtToday As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDOC As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboMode As System.Windows.Forms.ComboBox
    Friend WithEvents btnFill As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtPrmAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
End Class
