<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FinalSummary_Multi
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
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnGenerateReport = New System.Windows.Forms.Button()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnShowCashFlow = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComboTaxRate = New System.Windows.Forms.ComboBox()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D2 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.D2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Column9
        '
        Me.Column9.HeaderText = "Loan Value"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 80
        '
        'btnGenerateReport
        '
        Me.btnGenerateReport.Location = New System.Drawing.Point(509, 437)
        Me.btnGenerateReport.Name = "btnGenerateReport"
        Me.btnGenerateReport.Size = New System.Drawing.Size(153, 36)
        Me.btnGenerateReport.TabIndex = 10
        Me.btnGenerateReport.Text = "Generate Report"
        Me.btnGenerateReport.UseVisualStyleBackColor = True
        '
        'Column10
        '
        Me.Column10.HeaderText = "Maturity Amount"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 80
        '
        'btnShowCashFlow
        '
        Me.btnShowCashFlow.Location = New System.Drawing.Point(350, 437)
        Me.btnShowCashFlow.Name = "btnShowCashFlow"
        Me.btnShowCashFlow.Size = New System.Drawing.Size(153, 36)
        Me.btnShowCashFlow.TabIndex = 9
        Me.btnShowCashFlow.Text = "Show Cash Flow"
        Me.btnShowCashFlow.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 451)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "TaxRate"
        '
        'Column11
        '
        Me.Column11.HeaderText = "Net Receipt"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 80
        '
        'Column12
        '
        Me.Column12.HeaderText = "IRR"
        Me.Column12.Name = "Column12"
        Me.Column12.Width = 80
        '
        'ComboTaxRate
        '
        Me.ComboTaxRate.FormattingEnabled = True
        Me.ComboTaxRate.Location = New System.Drawing.Point(84, 445)
        Me.ComboTaxRate.Name = "ComboTaxRate"
        Me.ComboTaxRate.Size = New System.Drawing.Size(78, 21)
        Me.ComboTaxRate.TabIndex = 7
        '
        'Column8
        '
        Me.Column8.HeaderText = "Surrender Value / Fund Value"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 80
        '
        'D2
        '
        Me.D2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column13, Me.Column14, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12})
        Me.D2.Location = New System.Drawing.Point(197, 49)
        Me.D2.Name = "D2"
        Me.D2.Size = New System.Drawing.Size(556, 298)
        Me.D2.TabIndex = 6
        '
        'Column1
        '
        Me.Column1.HeaderText = "Year"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 80
        '
        'Column2
        '
        Me.Column2.HeaderText = "Age"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 50
        '
        'Column3
        '
        Me.Column3.HeaderText = "Sum Assured"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Accident Sum Assured"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 80
        '
        'Column5
        '
        Me.Column5.HeaderText = "Risk Cover (Natural)"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 80
        '
        'Column6
        '
        Me.Column6.HeaderText = "Risk Cover (Accident)"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 80
        '
        'Column7
        '
        Me.Column7.HeaderText = "Yly Premium"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 80
        '
        'Column13
        '
        Me.Column13.HeaderText = "Tax Saving"
        Me.Column13.Name = "Column13"
        Me.Column13.Width = 80
        '
        'Column14
        '
        Me.Column14.HeaderText = "NetOutgo"
        Me.Column14.Name = "Column14"
        Me.Column14.Width = 80
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(170, 449)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "%"
        '
        'FinalSummary_Multi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(999, 531)
        Me.Controls.Add(Me.btnGenerateReport)
        Me.Controls.Add(Me.btnShowCashFlow)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboTaxRate)
        Me.Controls.Add(Me.D2)
        Me.Controls.Add(Me.Label2)
        Me.Name = "FinalSummary_Multi"
        Me.Text = "Perfect"
        CType(Me.D2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnGenerateReport As System.Windows.Forms.Button
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnShowCashFlow As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboTaxRate As System.Windows.Forms.ComboBox
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
