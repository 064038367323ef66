<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Varishthbimayozna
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
        Me.txttitle = New System.Windows.Forms.ComboBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAge = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DOC = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPurchase = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboPenMode = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPension = New System.Windows.Forms.TextBox()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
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
        Me.DataGridView1Col10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlan = New System.Windows.Forms.DataGridView()
        Me.DVPlanCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVPlanCol28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DVPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'txttitle
        '
        Me.txttitle.Location = New System.Drawing.Point(120, 12)
        Me.txttitle.Name = "txttitle"
        Me.txttitle.Size = New System.Drawing.Size(70, 21)
        Me.txttitle.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(196, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(200, 20)
        Me.txtName.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Age"
        '
        'txtAge
        '
        Me.txtAge.Location = New System.Drawing.Point(120, 41)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(60, 20)
        Me.txtAge.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Date of Commencement"
        '
        'DOC
        '
        Me.DOC.Location = New System.Drawing.Point(150, 70)
        Me.DOC.Name = "DOC"
        Me.DOC.Size = New System.Drawing.Size(100, 20)
        Me.DOC.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Purchase Price"
        '
        'txtPurchase
        '
        Me.txtPurchase.Location = New System.Drawing.Point(120, 99)
        Me.txtPurchase.Name = "txtPurchase"
        Me.txtPurchase.Size = New System.Drawing.Size(130, 20)
        Me.txtPurchase.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Pension Mode"
        '
        'ComboPenMode
        '
        Me.ComboPenMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPenMode.Location = New System.Drawing.Point(120, 128)
        Me.ComboPenMode.Name = "ComboPenMode"
        Me.ComboPenMode.Size = New System.Drawing.Size(130, 21)
        Me.ComboPenMode.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Pension Amount"
        '
        'txtPension
        '
        Me.txtPension.Location = New System.Drawing.Point(120, 157)
        Me.txtPension.Name = "txtPension"
        Me.txtPension.Size = New System.Drawing.Size(130, 20)
        Me.txtPension.TabIndex = 12
        '
        'btnCalculate
        '
        Me.btnCalculate.Location = New System.Drawing.Point(420, 10)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(100, 28)
        Me.btnCalculate.TabIndex = 13
        Me.btnCalculate.Text = "Calculate"
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(420, 44)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(100, 28)
        Me.btnShow.TabIndex = 14
        Me.btnShow.Text = "Presentation"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridView1Col1, Me.DataGridView1Col2, Me.DataGridView1Col3, Me.DataGridView1Col4, Me.DataGridView1Col5, Me.DataGridView1Col6, Me.DataGridView1Col7, Me.DataGridView1Col8, Me.DataGridView1Col9, Me.DataGridView1Col10})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.Location = New System.Drawing.Point(12, 195)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(736, 180)
        Me.DataGridView1.TabIndex = 15
        '
        'DataGridView1Col1
        '
        Me.DataGridView1Col1.HeaderText = "Year"
        Me.DataGridView1Col1.Name = "DataGridView1Col1"
        '
        'DataGridView1Col2
        '
        Me.DataGridView1Col2.HeaderText = "Age"
        Me.DataGridView1Col2.Name = "DataGridView1Col2"
        '
        'DataGridView1Col3
        '
        Me.DataGridView1Col3.HeaderText = "Natural"
        Me.DataGridView1Col3.Name = "DataGridView1Col3"
        '
        'DataGridView1Col4
        '
        Me.DataGridView1Col4.HeaderText = "Accidental"
        Me.DataGridView1Col4.Name = "DataGridView1Col4"
        '
        'DataGridView1Col5
        '
        Me.DataGridView1Col5.HeaderText = "Premium"
        Me.DataGridView1Col5.Name = "DataGridView1Col5"
        '
        'DataGridView1Col6
        '
        Me.DataGridView1Col6.HeaderText = "Tax"
        Me.DataGridView1Col6.Name = "DataGridView1Col6"
        '
        'DataGridView1Col7
        '
        Me.DataGridView1Col7.HeaderText = "Total Premium"
        Me.DataGridView1Col7.Name = "DataGridView1Col7"
        '
        'DataGridView1Col8
        '
        Me.DataGridView1Col8.HeaderText = "Surrender Value"
        Me.DataGridView1Col8.Name = "DataGridView1Col8"
        '
        'DataGridView1Col9
        '
        Me.DataGridView1Col9.HeaderText = "Loan Value"
        Me.DataGridView1Col9.Name = "DataGridView1Col9"
        '
        'DataGridView1Col10
        '
        Me.DataGridView1Col10.HeaderText = "Maturity"
        Me.DataGridView1Col10.Name = "DataGridView1Col10"
        '
        'DVPlan
        '
        Me.DVPlan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DVPlan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DVPlanCol1, Me.DVPlanCol2, Me.DVPlanCol3, Me.DVPlanCol4, Me.DVPlanCol5, Me.DVPlanCol6, Me.DVPlanCol7, Me.DVPlanCol8, Me.DVPlanCol9, Me.DVPlanCol10, Me.DVPlanCol11, Me.DVPlanCol12, Me.DVPlanCol13, Me.DVPlanCol14, Me.DVPlanCol15, Me.DVPlanCol16, Me.DVPlanCol17, Me.DVPlanCol18, Me.DVPlanCol19, Me.DVPlanCol20, Me.DVPlanCol21, Me.DVPlanCol22, Me.DVPlanCol23, Me.DVPlanCol24, Me.DVPlanCol25, Me.DVPlanCol26, Me.DVPlanCol27, Me.DVPlanCol28})
        Me.DVPlan.AllowUserToAddRows = False
        Me.DVPlan.ReadOnly = True
        Me.DVPlan.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DVPlan.Location = New System.Drawing.Point(12, 385)
        Me.DVPlan.Name = "DVPlan"
        Me.DVPlan.Size = New System.Drawing.Size(736, 53)
        Me.DVPlan.TabIndex = 16
        '
        'DVPlanCol1
        '
        Me.DVPlanCol1.HeaderText = "Plan"
        Me.DVPlanCol1.Name = "DVPlanCol1"
        '
        'DVPlanCol2
        '
        Me.DVPlanCol2.HeaderText = "Age"
        Me.DVPlanCol2.Name = "DVPlanCol2"
        '
        'DVPlanCol3
        '
        Me.DVPlanCol3.HeaderText = "Term"
        Me.DVPlanCol3.Name = "DVPlanCol3"
        '
        'DVPlanCol4
        '
        Me.DVPlanCol4.HeaderText = "PPT"
        Me.DVPlanCol4.Name = "DVPlanCol4"
        '
        'DVPlanCol5
        '
        Me.DVPlanCol5.HeaderText = "DOC"
        Me.DVPlanCol5.Name = "DVPlanCol5"
        '
        'DVPlanCol6
        '
        Me.DVPlanCol6.HeaderText = "SO"
        Me.DVPlanCol6.Name = "DVPlanCol6"
        '
        'DVPlanCol7
        '
        Me.DVPlanCol7.HeaderText = "Sum Assured"
        Me.DVPlanCol7.Name = "DVPlanCol7"
        '
        'DVPlanCol8
        '
        Me.DVPlanCol8.HeaderText = "Yearly Premium"
        Me.DVPlanCol8.Name = "DVPlanCol8"
        '
        'DVPlanCol9
        '
        Me.DVPlanCol9.HeaderText = "Acc. Sum Assured"
        Me.DVPlanCol9.Name = "DVPlanCol9"
        '
        'DVPlanCol10
        '
        Me.DVPlanCol10.HeaderText = "DAB Yes No"
        Me.DVPlanCol10.Name = "DVPlanCol10"
        '
        'DVPlanCol11
        '
        Me.DVPlanCol11.HeaderText = "TAX"
        Me.DVPlanCol11.Name = "DVPlanCol11"
        '
        'DVPlanCol12
        '
        Me.DVPlanCol12.HeaderText = "Mode"
        Me.DVPlanCol12.Name = "DVPlanCol12"
        '
        'DVPlanCol13
        '
        Me.DVPlanCol13.HeaderText = "Bonus"
        Me.DVPlanCol13.Name = "DVPlanCol13"
        '
        'DVPlanCol14
        '
        Me.DVPlanCol14.HeaderText = "BonusChange"
        Me.DVPlanCol14.Name = "DVPlanCol14"
        '
        'DVPlanCol15
        '
        Me.DVPlanCol15.HeaderText = "Yly"
        Me.DVPlanCol15.Name = "DVPlanCol15"
        '
        'DVPlanCol16
        '
        Me.DVPlanCol16.HeaderText = "Hly"
        Me.DVPlanCol16.Name = "DVPlanCol16"
        '
        'DVPlanCol17
        '
        Me.DVPlanCol17.HeaderText = "Qly"
        Me.DVPlanCol17.Name = "DVPlanCol17"
        '
        'DVPlanCol18
        '
        Me.DVPlanCol18.HeaderText = "ECS"
        Me.DVPlanCol18.Name = "DVPlanCol18"
        '
        'DVPlanCol19
        '
        Me.DVPlanCol19.HeaderText = "Sgl"
        Me.DVPlanCol19.Name = "DVPlanCol19"
        '
        'DVPlanCol20
        '
        Me.DVPlanCol20.HeaderText = "Daily"
        Me.DVPlanCol20.Name = "DVPlanCol20"
        '
        'DVPlanCol21
        '
        Me.DVPlanCol21.HeaderText = "Bonus"
        Me.DVPlanCol21.Name = "DVPlanCol21"
        '
        'DVPlanCol22
        '
        Me.DVPlanCol22.HeaderText = "FAB"
        Me.DVPlanCol22.Name = "DVPlanCol22"
        '
        'DVPlanCol23
        '
        Me.DVPlanCol23.HeaderText = "CTitle"
        Me.DVPlanCol23.Name = "DVPlanCol23"
        '
        'DVPlanCol24
        '
        Me.DVPlanCol24.HeaderText = "CName"
        Me.DVPlanCol24.Name = "DVPlanCol24"
        '
        'DVPlanCol25
        '
        Me.DVPlanCol25.HeaderText = "Dage"
        Me.DVPlanCol25.Name = "DVPlanCol25"
        '
        'DVPlanCol26
        '
        Me.DVPlanCol26.HeaderText = "PenNo"
        Me.DVPlanCol26.Name = "DVPlanCol26"
        '
        'DVPlanCol27
        '
        Me.DVPlanCol27.HeaderText = "PenMatury"
        Me.DVPlanCol27.Name = "DVPlanCol27"
        '
        'DVPlanCol28
        '
        Me.DVPlanCol28.HeaderText = "PenMode"
        Me.DVPlanCol28.Name = "DVPlanCol28"
        '
        'Varishthbimayozna
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 450)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txttitle)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DOC)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPurchase)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboPenMode)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPension)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DVPlan)
        Me.Name = "Varishthbimayozna"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Varishtha Pension Bima Yojana - 828"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DVPlan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txttitle As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DOC As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPurchase As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboPenMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPension As System.Windows.Forms.TextBox
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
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
    Friend WithEvents DataGridView1Col10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlan As System.Windows.Forms.DataGridView
    Friend WithEvents DVPlanCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVPlanCol28 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
