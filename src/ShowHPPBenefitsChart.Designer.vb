<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowHPPBenefitsChart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShowHPPBenefitsChart))
        Me.RByearwise = New System.Windows.Forms.RadioButton()
        Me.RBName = New System.Windows.Forms.RadioButton()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.RBSummary = New System.Windows.Forms.RadioButton()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RByearwise
        '
        Me.RByearwise.AutoSize = True
        Me.RByearwise.Location = New System.Drawing.Point(305, 6)
        Me.RByearwise.Name = "RByearwise"
        Me.RByearwise.Size = New System.Drawing.Size(74, 17)
        Me.RByearwise.TabIndex = 8
        Me.RByearwise.TabStop = True
        Me.RByearwise.Text = "Year Wise"
        Me.RByearwise.UseVisualStyleBackColor = True
        '
        'RBName
        '
        Me.RBName.AutoSize = True
        Me.RBName.Location = New System.Drawing.Point(200, 6)
        Me.RBName.Name = "RBName"
        Me.RBName.Size = New System.Drawing.Size(77, 17)
        Me.RBName.TabIndex = 7
        Me.RBName.TabStop = True
        Me.RBName.Text = "Name wise"
        Me.RBName.UseVisualStyleBackColor = True
        '
        'D1
        '
        Me.D1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9})
        Me.D1.Location = New System.Drawing.Point(-1, 29)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(758, 445)
        Me.D1.TabIndex = 5
        '
        'RBSummary
        '
        Me.RBSummary.AutoSize = True
        Me.RBSummary.Location = New System.Drawing.Point(407, 6)
        Me.RBSummary.Name = "RBSummary"
        Me.RBSummary.Size = New System.Drawing.Size(120, 17)
        Me.RBSummary.TabIndex = 9
        Me.RBSummary.TabStop = True
        Me.RBSummary.Text = "Year Wise Summary"
        Me.RBSummary.UseVisualStyleBackColor = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "Name"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 120
        '
        'Column2
        '
        Me.Column2.HeaderText = "Year"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 80
        '
        'Column3
        '
        Me.Column3.HeaderText = "Age"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 80
        '
        'Column4
        '
        Me.Column4.HeaderText = "I.D.B. Amount"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 80
        '
        'Column5
        '
        Me.Column5.HeaderText = "M.S.B.Amount"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 80
        '
        'Column6
        '
        Me.Column6.HeaderText = "I.D.B.Premium"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 80
        '
        'Column7
        '
        Me.Column7.HeaderText = "M.S.B.Premium"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 80
        '
        'Column8
        '
        Me.Column8.HeaderText = "Total Premium"
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.HeaderText = "CSR Number"
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        Me.Column9.Width = 80
        '
        'ShowHPPBenefitsChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(768, 521)
        Me.Controls.Add(Me.RByearwise)
        Me.Controls.Add(Me.RBName)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.RBSummary)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ShowHPPBenefitsChart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RByearwise As System.Windows.Forms.RadioButton
    Friend WithEvents RBName As System.Windows.Forms.RadioButton
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents RBSummary As System.Windows.Forms.RadioButton
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
