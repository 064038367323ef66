<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CBonusRate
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridView1Col1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSave = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridView1Col1, Me.DataGridView1Col2, Me.DataGridView1Col3, Me.DataGridView1Col4, Me.DataGridView1Col5, Me.DataGridView1Col6})
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(536, 380)
        Me.DataGridView1.TabIndex = 0
        '
        'DataGridView1Col1
        '
        Me.DataGridView1Col1.HeaderText = "Code"
        Me.DataGridView1Col1.Name = "DataGridView1Col1"
        '
        'DataGridView1Col2
        '
        Me.DataGridView1Col2.HeaderText = "Plan"
        Me.DataGridView1Col2.Name = "DataGridView1Col2"
        '
        'DataGridView1Col3
        '
        Me.DataGridView1Col3.HeaderText = "Term From"
        Me.DataGridView1Col3.Name = "DataGridView1Col3"
        '
        'DataGridView1Col4
        '
        Me.DataGridView1Col4.HeaderText = "Term To"
        Me.DataGridView1Col4.Name = "DataGridView1Col4"
        '
        'DataGridView1Col5
        '
        Me.DataGridView1Col5.HeaderText = "Old Rate"
        Me.DataGridView1Col5.Name = "DataGridView1Col5"
        '
        'DataGridView1Col6
        '
        Me.DataGridView1Col6.HeaderText = "New Rate"
        Me.DataGridView1Col6.Name = "DataGridView1Col6"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(448, 405)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 28)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'CBonusRate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 450)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "CBonusRate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bonus Rate"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1Col1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
