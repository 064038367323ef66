<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NAV2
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
        Me.cmbPlanName = New System.Windows.Forms.ComboBox()
        Me.CmbPlanCode = New System.Windows.Forms.ComboBox()
        Me.cmbFundType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNAV = New System.Windows.Forms.TextBox()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtUnitsCount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFundValue = New System.Windows.Forms.TextBox()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbPlanName
        '
        Me.cmbPlanName.FormattingEnabled = True
        Me.cmbPlanName.Location = New System.Drawing.Point(46, 8)
        Me.cmbPlanName.Name = "cmbPlanName"
        Me.cmbPlanName.Size = New System.Drawing.Size(179, 21)
        Me.cmbPlanName.TabIndex = 0
        '
        'CmbPlanCode
        '
        Me.CmbPlanCode.FormattingEnabled = True
        Me.CmbPlanCode.Location = New System.Drawing.Point(293, 8)
        Me.CmbPlanCode.Name = "CmbPlanCode"
        Me.CmbPlanCode.Size = New System.Drawing.Size(86, 21)
        Me.CmbPlanCode.TabIndex = 1
        '
        'cmbFundType
        '
        Me.cmbFundType.FormattingEnabled = True
        Me.cmbFundType.Location = New System.Drawing.Point(465, 8)
        Me.cmbFundType.Name = "cmbFundType"
        Me.cmbFundType.Size = New System.Drawing.Size(176, 21)
        Me.cmbFundType.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Plan"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(231, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Plan Code"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(395, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Fund Type"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "NAV"
        '
        'txtNAV
        '
        Me.txtNAV.Location = New System.Drawing.Point(47, 44)
        Me.txtNAV.Name = "txtNAV"
        Me.txtNAV.Size = New System.Drawing.Size(83, 20)
        Me.txtNAV.TabIndex = 7
        '
        'D1
        '
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        Me.D1.Location = New System.Drawing.Point(3, 121)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(645, 255)
        Me.D1.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(224, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "No. Of Units"
        '
        'txtUnitsCount
        '
        Me.txtUnitsCount.Location = New System.Drawing.Point(293, 46)
        Me.txtUnitsCount.Name = "txtUnitsCount"
        Me.txtUnitsCount.Size = New System.Drawing.Size(83, 20)
        Me.txtUnitsCount.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(394, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Fund Value"
        '
        'txtFundValue
        '
        Me.txtFundValue.Location = New System.Drawing.Point(465, 44)
        Me.txtFundValue.Name = "txtFundValue"
        Me.txtFundValue.Size = New System.Drawing.Size(83, 20)
        Me.txtFundValue.TabIndex = 12
        '
        'btnCalculate
        '
        Me.btnCalculate.Location = New System.Drawing.Point(262, 86)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(169, 23)
        Me.btnCalculate.TabIndex = 13
        Me.btnCalculate.Text = "Button1"
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "Plan Name"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Plan Code"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Fund Type"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Launch Date"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "NAV Date"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "NAV"
        Me.Column6.Name = "Column6"
        '
        'NAV2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 539)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.txtFundValue)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtUnitsCount)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.txtNAV)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbFundType)
        Me.Controls.Add(Me.CmbPlanCode)
        Me.Controls.Add(Me.cmbPlanName)
        Me.Name = "NAV2"
        Me.Text = "NAV2"
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbPlanName As System.Windows.Forms.ComboBox
    Friend WithEvents CmbPlanCode As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFundType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNAV As System.Windows.Forms.TextBox
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtUnitsCount As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFundValue As System.Windows.Forms.TextBox
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
End Class
