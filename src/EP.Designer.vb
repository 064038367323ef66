<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EP))
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboGR = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTotalCommReceived = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboAPterm = New System.Windows.Forms.ComboBox()
        Me.btnCal = New System.Windows.Forms.Button()
        Me.ComboNoOfWorkingYears = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboAPperPol = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboNoOfPolPerYear = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboSubYrCommRate = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Combo23ComRate = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboFPCrate = New System.Windows.Forms.ComboBox()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'D1
        '
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column7, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        Me.D1.Location = New System.Drawing.Point(12, 104)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(716, 355)
        Me.D1.TabIndex = 12
        '
        'Column1
        '
        Me.Column1.HeaderText = "SHOW CLUB MEMBERSHIP POSITION"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 95
        '
        'Column7
        '
        Me.Column7.HeaderText = "Number of Policies(Total"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 90
        '
        'Column2
        '
        Me.Column2.HeaderText = "Annualised  Premium"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 90
        '
        'Column3
        '
        Me.Column3.HeaderText = "First Year Commission"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 90
        '
        'Column4
        '
        Me.Column4.HeaderText = "2nd and 3rd Yr Commission"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 90
        '
        'Column5
        '
        Me.Column5.HeaderText = "4th Year onward Commission"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Total Commission"
        Me.Column6.Name = "Column6"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Teal
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(469, 465)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(259, 25)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Show Clum Membership Position"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(320, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "%"
        '
        'ComboGR
        '
        Me.ComboGR.FormattingEnabled = True
        Me.ComboGR.Location = New System.Drawing.Point(216, 77)
        Me.ComboGR.Name = "ComboGR"
        Me.ComboGR.Size = New System.Drawing.Size(100, 21)
        Me.ComboGR.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(208, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Yearly Growth Rate "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(197, 469)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Total Earnings "
        '
        'txtTotalCommReceived
        '
        Me.txtTotalCommReceived.Location = New System.Drawing.Point(306, 468)
        Me.txtTotalCommReceived.Name = "txtTotalCommReceived"
        Me.txtTotalCommReceived.Size = New System.Drawing.Size(136, 20)
        Me.txtTotalCommReceived.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(408, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Policy Term"
        '
        'ComboAPterm
        '
        Me.ComboAPterm.FormattingEnabled = True
        Me.ComboAPterm.Location = New System.Drawing.Point(399, 74)
        Me.ComboAPterm.Name = "ComboAPterm"
        Me.ComboAPterm.Size = New System.Drawing.Size(100, 21)
        Me.ComboAPterm.TabIndex = 6
        '
        'btnCal
        '
        Me.btnCal.BackColor = System.Drawing.Color.Teal
        Me.btnCal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCal.ForeColor = System.Drawing.Color.White
        Me.btnCal.Location = New System.Drawing.Point(12, 465)
        Me.btnCal.Name = "btnCal"
        Me.btnCal.Size = New System.Drawing.Size(173, 25)
        Me.btnCal.TabIndex = 8
        Me.btnCal.Text = "Clculate  Earnings"
        Me.btnCal.UseVisualStyleBackColor = False
        '
        'ComboNoOfWorkingYears
        '
        Me.ComboNoOfWorkingYears.FormattingEnabled = True
        Me.ComboNoOfWorkingYears.Location = New System.Drawing.Point(604, 75)
        Me.ComboNoOfWorkingYears.Name = "ComboNoOfWorkingYears"
        Me.ComboNoOfWorkingYears.Size = New System.Drawing.Size(105, 21)
        Me.ComboNoOfWorkingYears.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(613, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "No. of Years "
        '
        'ComboAPperPol
        '
        Me.ComboAPperPol.FormattingEnabled = True
        Me.ComboAPperPol.Location = New System.Drawing.Point(604, 27)
        Me.ComboAPperPol.Name = "ComboAPperPol"
        Me.ComboAPperPol.Size = New System.Drawing.Size(105, 21)
        Me.ComboAPperPol.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(591, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(138, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = " Premium Per Policy"
        '
        'ComboNoOfPolPerYear
        '
        Me.ComboNoOfPolPerYear.FormattingEnabled = True
        Me.ComboNoOfPolPerYear.Location = New System.Drawing.Point(34, 77)
        Me.ComboNoOfPolPerYear.Name = "ComboNoOfPolPerYear"
        Me.ComboNoOfPolPerYear.Size = New System.Drawing.Size(105, 21)
        Me.ComboNoOfPolPerYear.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(26, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = " Policies Per  year"
        '
        'ComboSubYrCommRate
        '
        Me.ComboSubYrCommRate.FormattingEnabled = True
        Me.ComboSubYrCommRate.Location = New System.Drawing.Point(400, 26)
        Me.ComboSubYrCommRate.Name = "ComboSubYrCommRate"
        Me.ComboSubYrCommRate.Size = New System.Drawing.Size(105, 21)
        Me.ComboSubYrCommRate.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(396, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = " Sub. Year Comm Rate"
        '
        'Combo23ComRate
        '
        Me.Combo23ComRate.FormattingEnabled = True
        Me.Combo23ComRate.Location = New System.Drawing.Point(216, 29)
        Me.Combo23ComRate.Name = "Combo23ComRate"
        Me.Combo23ComRate.Size = New System.Drawing.Size(105, 21)
        Me.Combo23ComRate.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(191, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = " 2nd/3rd Year Comm. Rate"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "First Year Comm Rate"
        '
        'ComboFPCrate
        '
        Me.ComboFPCrate.FormattingEnabled = True
        Me.ComboFPCrate.Location = New System.Drawing.Point(34, 29)
        Me.ComboFPCrate.Name = "ComboFPCrate"
        Me.ComboFPCrate.Size = New System.Drawing.Size(105, 21)
        Me.ComboFPCrate.TabIndex = 0
        '
        'EP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(749, 503)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ComboGR)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTotalCommReceived)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboAPterm)
        Me.Controls.Add(Me.btnCal)
        Me.Controls.Add(Me.ComboNoOfWorkingYears)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboAPperPol)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboNoOfPolPerYear)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboSubYrCommRate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Combo23ComRate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboFPCrate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "EP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboGR As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTotalCommReceived As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboAPterm As System.Windows.Forms.ComboBox
    Friend WithEvents btnCal As System.Windows.Forms.Button
    Friend WithEvents ComboNoOfWorkingYears As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboAPperPol As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboNoOfPolPerYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboSubYrCommRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Combo23ComRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboFPCrate As System.Windows.Forms.ComboBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
