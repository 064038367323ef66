<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChildPlan814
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridView2Col1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2Col2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2Col3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2Col4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2Col5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2Col6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2Col7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2Col8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2Col9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2Col10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2Col11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2Col12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DVPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Child Education 814"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(250, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "This page is not available in this version."
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridView2Col1, Me.DataGridView2Col2, Me.DataGridView2Col3, Me.DataGridView2Col4, Me.DataGridView2Col5, Me.DataGridView2Col6, Me.DataGridView2Col7, Me.DataGridView2Col8, Me.DataGridView2Col9, Me.DataGridView2Col10, Me.DataGridView2Col11, Me.DataGridView2Col12})
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.Visible = False
        Me.DataGridView2.Location = New System.Drawing.Point(24, 200)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(400, 100)
        Me.DataGridView2.TabIndex = 2
        '
        'DataGridView2Col1
        '
        Me.DataGridView2Col1.HeaderText = "Year"
        Me.DataGridView2Col1.Name = "DataGridView2Col1"
        '
        'DataGridView2Col2
        '
        Me.DataGridView2Col2.HeaderText = "Age"
        Me.DataGridView2Col2.Name = "DataGridView2Col2"
        '
        'DataGridView2Col3
        '
        Me.DataGridView2Col3.HeaderText = "Natural"
        Me.DataGridView2Col3.Name = "DataGridView2Col3"
        '
        'DataGridView2Col4
        '
        Me.DataGridView2Col4.HeaderText = "Accidental"
        Me.DataGridView2Col4.Name = "DataGridView2Col4"
        '
        'DataGridView2Col5
        '
        Me.DataGridView2Col5.HeaderText = "Premium"
        Me.DataGridView2Col5.Name = "DataGridView2Col5"
        '
        'DataGridView2Col6
        '
        Me.DataGridView2Col6.HeaderText = "Tax"
        Me.DataGridView2Col6.Name = "DataGridView2Col6"
        '
        'DataGridView2Col7
        '
        Me.DataGridView2Col7.HeaderText = "Total Premium"
        Me.DataGridView2Col7.Name = "DataGridView2Col7"
        '
        'DataGridView2Col8
        '
        Me.DataGridView2Col8.HeaderText = "Surrender Value"
        Me.DataGridView2Col8.Name = "DataGridView2Col8"
        '
        'DataGridView2Col9
        '
        Me.DataGridView2Col9.HeaderText = "Loan Value"
        Me.DataGridView2Col9.Name = "DataGridView2Col9"
        '
        'DataGridView2Col10
        '
        Me.DataGridView2Col10.HeaderText = "Maturity"
        Me.DataGridView2Col10.Name = "DataGridView2Col10"
        '
        'DataGridView2Col11
        '
        Me.DataGridView2Col11.HeaderText = "Pension"
        Me.DataGridView2Col11.Name = "DataGridView2Col11"
        '
        'DataGridView2Col12
        '
        Me.DataGridView2Col12.HeaderText = "Total"
        Me.DataGridView2Col12.Name = "DataGridView2Col12"
        '
        'DVPlan
        '
        Me.DVPlan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DVPlan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DVPlanCol1, Me.DVPlanCol2, Me.DVPlanCol3, Me.DVPlanCol4, Me.DVPlanCol5, Me.DVPlanCol6, Me.DVPlanCol7, Me.DVPlanCol8, Me.DVPlanCol9, Me.DVPlanCol10, Me.DVPlanCol11, Me.DVPlanCol12, Me.DVPlanCol13, Me.DVPlanCol14, Me.DVPlanCol15, Me.DVPlanCol16, Me.DVPlanCol17, Me.DVPlanCol18, Me.DVPlanCol19, Me.DVPlanCol20, Me.DVPlanCol21, Me.DVPlanCol22, Me.DVPlanCol23, Me.DVPlanCol24, Me.DVPlanCol25, Me.DVPlanCol26, Me.DVPlanCol27, Me.DVPlanCol28})
        Me.DVPlan.AllowUserToAddRows = False
        Me.DVPlan.ReadOnly = True
        Me.DVPlan.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DVPlan.Visible = False
        Me.DVPlan.Location = New System.Drawing.Point(24, 310)
        Me.DVPlan.Name = "DVPlan"
        Me.DVPlan.Size = New System.Drawing.Size(400, 100)
        Me.DVPlan.TabIndex = 3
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
        'ChildPlan814
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 160)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.DVPlan)
        Me.Name = "ChildPlan814"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Child Education 814"
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DVPlan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2Col1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2Col2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2Col3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2Col4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2Col5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2Col6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2Col7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2Col8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2Col9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2Col10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2Col11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2Col12 As System.Windows.Forms.DataGridViewTextBoxColumn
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
