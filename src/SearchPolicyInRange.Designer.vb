<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchPolicyInRange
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchPolicyInRange))
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DateFrom = New System.Windows.Forms.DateTimePicker
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.docwise = New System.Windows.Forms.RadioButton
        Me.premiumwise = New System.Windows.Forms.RadioButton
        Me.sawise = New System.Windows.Forms.RadioButton
        Me.namewise = New System.Windows.Forms.RadioButton
        Me.policywise = New System.Windows.Forms.RadioButton
        Me.fupwise = New System.Windows.Forms.RadioButton
        Me.DateTo = New System.Windows.Forms.DateTimePicker
        Me.txtPremium = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboAgencyCode = New System.Windows.Forms.ComboBox
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNoOfPolicies = New System.Windows.Forms.TextBox
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label5 = New System.Windows.Forms.Label
        Me.DV = New System.Windows.Forms.DataGridView
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtSumAssured = New System.Windows.Forms.TextBox
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.Black
        Me.CheckBox5.Location = New System.Drawing.Point(349, 54)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(61, 19)
        Me.CheckBox5.TabIndex = 624
        Me.CheckBox5.Text = "Single"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1084, 482)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 649
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.CheckBox4.Location = New System.Drawing.Point(250, 53)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(71, 19)
        Me.CheckBox4.TabIndex = 623
        Me.CheckBox4.Text = "Mly/ECS"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 15)
        Me.Label7.TabIndex = 633
        Me.Label7.Text = "To Date"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(250, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(60, 19)
        Me.CheckBox1.TabIndex = 620
        Me.CheckBox1.Text = "Yearly"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(349, 21)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(86, 19)
        Me.CheckBox2.TabIndex = 621
        Me.CheckBox2.Text = "Half-Yearly"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.Black
        Me.CheckBox3.Location = New System.Drawing.Point(249, 84)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(79, 19)
        Me.CheckBox3.TabIndex = 622
        Me.CheckBox3.Text = "Quarterly"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 15)
        Me.Label1.TabIndex = 634
        Me.Label1.Text = "From  Date"
        '
        'DateFrom
        '
        Me.DateFrom.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFrom.CustomFormat = "dd/MM/yyyy"
        Me.DateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateFrom.Location = New System.Drawing.Point(126, 16)
        Me.DateFrom.Name = "DateFrom"
        Me.DateFrom.Size = New System.Drawing.Size(96, 21)
        Me.DateFrom.TabIndex = 626
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.MediumTurquoise
        Me.GroupBox4.Controls.Add(Me.docwise)
        Me.GroupBox4.Controls.Add(Me.premiumwise)
        Me.GroupBox4.Controls.Add(Me.sawise)
        Me.GroupBox4.Controls.Add(Me.namewise)
        Me.GroupBox4.Controls.Add(Me.policywise)
        Me.GroupBox4.Controls.Add(Me.fupwise)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(527, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(497, 122)
        Me.GroupBox4.TabIndex = 648
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "REPORT OPTIONS"
        '
        'docwise
        '
        Me.docwise.AutoSize = True
        Me.docwise.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.docwise.ForeColor = System.Drawing.Color.Black
        Me.docwise.Location = New System.Drawing.Point(217, 58)
        Me.docwise.Name = "docwise"
        Me.docwise.Size = New System.Drawing.Size(115, 19)
        Me.docwise.TabIndex = 6
        Me.docwise.TabStop = True
        Me.docwise.Text = "DOC DATE WISE"
        Me.docwise.UseVisualStyleBackColor = True
        '
        'premiumwise
        '
        Me.premiumwise.AutoSize = True
        Me.premiumwise.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.premiumwise.ForeColor = System.Drawing.Color.Black
        Me.premiumwise.Location = New System.Drawing.Point(217, 89)
        Me.premiumwise.Name = "premiumwise"
        Me.premiumwise.Size = New System.Drawing.Size(112, 19)
        Me.premiumwise.TabIndex = 5
        Me.premiumwise.TabStop = True
        Me.premiumwise.Text = "PREMIUM WISE"
        Me.premiumwise.UseVisualStyleBackColor = True
        '
        'sawise
        '
        Me.sawise.AutoSize = True
        Me.sawise.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sawise.ForeColor = System.Drawing.Color.Black
        Me.sawise.Location = New System.Drawing.Point(24, 89)
        Me.sawise.Name = "sawise"
        Me.sawise.Size = New System.Drawing.Size(142, 19)
        Me.sawise.TabIndex = 4
        Me.sawise.TabStop = True
        Me.sawise.Text = "SUM ASSURED WISE"
        Me.sawise.UseVisualStyleBackColor = True
        '
        'namewise
        '
        Me.namewise.AutoSize = True
        Me.namewise.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.namewise.ForeColor = System.Drawing.Color.Black
        Me.namewise.Location = New System.Drawing.Point(24, 25)
        Me.namewise.Name = "namewise"
        Me.namewise.Size = New System.Drawing.Size(91, 19)
        Me.namewise.TabIndex = 2
        Me.namewise.TabStop = True
        Me.namewise.Text = "NAME WISE"
        Me.namewise.UseVisualStyleBackColor = True
        '
        'policywise
        '
        Me.policywise.AutoSize = True
        Me.policywise.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.policywise.ForeColor = System.Drawing.Color.Black
        Me.policywise.Location = New System.Drawing.Point(217, 25)
        Me.policywise.Name = "policywise"
        Me.policywise.Size = New System.Drawing.Size(152, 19)
        Me.policywise.TabIndex = 1
        Me.policywise.TabStop = True
        Me.policywise.Text = "POLICY NUMBER WISE"
        Me.policywise.UseVisualStyleBackColor = True
        '
        'fupwise
        '
        Me.fupwise.AutoSize = True
        Me.fupwise.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fupwise.ForeColor = System.Drawing.Color.Black
        Me.fupwise.Location = New System.Drawing.Point(24, 58)
        Me.fupwise.Name = "fupwise"
        Me.fupwise.Size = New System.Drawing.Size(112, 19)
        Me.fupwise.TabIndex = 0
        Me.fupwise.TabStop = True
        Me.fupwise.Text = "FUP DATE WISE"
        Me.fupwise.UseVisualStyleBackColor = True
        '
        'DateTo
        '
        Me.DateTo.CustomFormat = "dd/MM/yyyy"
        Me.DateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTo.Location = New System.Drawing.Point(126, 49)
        Me.DateTo.Name = "DateTo"
        Me.DateTo.Size = New System.Drawing.Size(96, 21)
        Me.DateTo.TabIndex = 627
        '
        'txtPremium
        '
        Me.txtPremium.Location = New System.Drawing.Point(377, 493)
        Me.txtPremium.Name = "txtPremium"
        Me.txtPremium.Size = New System.Drawing.Size(100, 20)
        Me.txtPremium.TabIndex = 647
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(243, 495)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 15)
        Me.Label6.TabIndex = 646
        Me.Label6.Text = "Total Premium"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.MediumTurquoise
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.CheckBox5)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DateFrom)
        Me.GroupBox1.Controls.Add(Me.DateTo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboAgencyCode)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(1, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(520, 122)
        Me.GroupBox1.TabIndex = 645
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Mode"
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.Teal
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Location = New System.Drawing.Point(361, 84)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(126, 26)
        Me.btnSearch.TabIndex = 638
        Me.btnSearch.Text = "Show Report"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 15)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Agency Code"
        '
        'ComboAgencyCode
        '
        Me.ComboAgencyCode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboAgencyCode.FormattingEnabled = True
        Me.ComboAgencyCode.Location = New System.Drawing.Point(126, 79)
        Me.ComboAgencyCode.Name = "ComboAgencyCode"
        Me.ComboAgencyCode.Size = New System.Drawing.Size(96, 23)
        Me.ComboAgencyCode.TabIndex = 20
        '
        'Column12
        '
        Me.Column12.HeaderText = "Name"
        Me.Column12.Name = "Column12"
        Me.Column12.Width = 120
        '
        'Column2
        '
        Me.Column2.HeaderText = "Policy No"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 90
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Teal
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(829, 487)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(178, 29)
        Me.Button2.TabIndex = 644
        Me.Button2.Text = "Save Report"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(11, 494)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 15)
        Me.Label3.TabIndex = 640
        Me.Label3.Text = "Total Policy"
        '
        'txtNoOfPolicies
        '
        Me.txtNoOfPolicies.Location = New System.Drawing.Point(121, 493)
        Me.txtNoOfPolicies.Name = "txtNoOfPolicies"
        Me.txtNoOfPolicies.Size = New System.Drawing.Size(100, 20)
        Me.txtNoOfPolicies.TabIndex = 639
        '
        'Column3
        '
        Me.Column3.HeaderText = "D.O.C."
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 90
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(500, 495)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 15)
        Me.Label5.TabIndex = 641
        Me.Label5.Text = "Total Sum Assured"
        '
        'DV
        '
        Me.DV.AllowUserToAddRows = False
        Me.DV.BackgroundColor = System.Drawing.Color.White
        Me.DV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column12, Me.Column3, Me.Column6, Me.Column4, Me.Column5, Me.Column1, Me.Column7, Me.Column8, Me.Column11, Me.Column9, Me.Column19})
        Me.DV.EnableHeadersVisualStyles = False
        Me.DV.GridColor = System.Drawing.Color.Green
        Me.DV.Location = New System.Drawing.Point(12, 136)
        Me.DV.Name = "DV"
        Me.DV.RowHeadersVisible = False
        Me.DV.Size = New System.Drawing.Size(995, 332)
        Me.DV.TabIndex = 637
        '
        'Column6
        '
        Me.Column6.HeaderText = "D.O.B."
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 90
        '
        'Column4
        '
        Me.Column4.HeaderText = "Sum Assured"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 90
        '
        'Column5
        '
        Me.Column5.HeaderText = "PlanTerm PPT"
        Me.Column5.Name = "Column5"
        '
        'Column1
        '
        Me.Column1.HeaderText = "Premium"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 90
        '
        'Column7
        '
        Me.Column7.HeaderText = "Mode"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 90
        '
        'Column8
        '
        Me.Column8.HeaderText = "F.U.P."
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 90
        '
        'Column11
        '
        Me.Column11.HeaderText = "Maturity Date"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 90
        '
        'Column9
        '
        Me.Column9.HeaderText = "Mobile No"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 90
        '
        'Column19
        '
        Me.Column19.HeaderText = "Agency Code"
        Me.Column19.Name = "Column19"
        Me.Column19.Width = 90
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(922, 628)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(118, 31)
        Me.Button1.TabIndex = 643
        Me.Button1.Text = "Print Report"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtSumAssured
        '
        Me.txtSumAssured.Location = New System.Drawing.Point(659, 494)
        Me.txtSumAssured.Name = "txtSumAssured"
        Me.txtSumAssured.Size = New System.Drawing.Size(100, 20)
        Me.txtSumAssured.TabIndex = 642
        '
        'SearchPolicyInRange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1019, 547)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.txtPremium)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNoOfPolicies)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DV)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtSumAssured)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SearchPolicyInRange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Policy Register"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents docwise As System.Windows.Forms.RadioButton
    Friend WithEvents premiumwise As System.Windows.Forms.RadioButton
    Friend WithEvents sawise As System.Windows.Forms.RadioButton
    Friend WithEvents namewise As System.Windows.Forms.RadioButton
    Friend WithEvents policywise As System.Windows.Forms.RadioButton
    Friend WithEvents fupwise As System.Windows.Forms.RadioButton
    Friend WithEvents DateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPremium As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboAgencyCode As System.Windows.Forms.ComboBox
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNoOfPolicies As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DV As System.Windows.Forms.DataGridView
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtSumAssured As System.Windows.Forms.TextBox
End Class
